/*
 * Loads a section layout from its XAML and exposes five scroll regions, partec0 through partec4,
 * as public properties so a hosting window can reach each section directly, for example to scroll
 * it.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : UserControl
    {
        public ScrollViewer ParteC0
        {
            get { return partec0; }
            set { partec0 = value; }
        }
        public ScrollViewer ParteC1
        {
            get { return partec1; }
            set { partec1 = value; }
        }
        public ScrollViewer ParteC2
        {
            get { return partec2; }
            set { partec2 = value; }
        }
        public ScrollViewer ParteC3
        {
            get { return partec3; }
            set { partec3 = value; }
        }
        public ScrollViewer ParteC4
        {
            get { return partec4; }
            set { partec4 = value; }
        }

        /// <summary>
        /// InitializeComponent has to run first, because the partec fields behind the ParteC
        /// properties are filled when the layout loads.
        /// </summary>
        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }
    }
}
