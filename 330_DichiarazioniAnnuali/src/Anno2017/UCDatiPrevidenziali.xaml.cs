/*
 * Hosts one panel and exposes five ScrollViewer references, ParteC0 through ParteC4, as public
 * properties that read and write their fields directly. The constructor loads the markup, which
 * assigns those fields.
 */
using System.Windows;
using System.Windows.Controls;

using Controllo;

using CommonClass.Anagrafica;
using DichiarazioniAnnuali;

using CommonClass.Telematico;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : UserControl
    {
        /// <summary>
        /// Assigning a ParteC property swaps only the stored reference. The element on screen is
        /// not moved or replaced.
        /// </summary>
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
        public UCDatiPrevidenziali()
        {
            // Before this call returns, every partec field is null.
            InitializeComponent();
        }
    }
}
