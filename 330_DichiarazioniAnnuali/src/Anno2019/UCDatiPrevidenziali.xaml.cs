/*
 * Hosts five scrollable sections and exposes each through a property, so outside code can reach
 * the ScrollViewer named in the XAML.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : UserControl
    {

        /// <summary>
        /// Each getter returns null until InitializeComponent has run; a setter only repoints the
        /// field and leaves the element in the tree.
        /// </summary>
        public ScrollViewer ParteC0 { get => partec0; set => partec0 = value; }
        public ScrollViewer ParteC1 { get => partec1; set => partec1 = value; }
        public ScrollViewer ParteC2 { get => partec2; set => partec2 = value; }
        public ScrollViewer ParteC3 { get => partec3; set => partec3 = value; }
        public ScrollViewer ParteC4 { get => partec4; set => partec4 = value; }

        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }
    }
}
