/*
 * Code-behind for the 2022 pension-contribution container page: it loads the XAML and exposes the
 * five scroll areas partec0 to partec4 as the properties ParteC0 to ParteC4, so other code can
 * reach each section's area.
 */
using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : UserControl
    {
        /// <summary>
        /// Each of these properties wraps the generated field with the same lower-case name;
        /// setting one replaces only the field reference, not what the page shows.
        /// </summary>
        public ScrollViewer ParteC0 { get { return partec0; } set { partec0 = value; } }
        public ScrollViewer ParteC1 { get { return partec1; } set { partec1 = value; } }
        public ScrollViewer ParteC2 { get { return partec2; } set { partec2 = value; } }
        public ScrollViewer ParteC3 { get { return partec3; } set { partec3 = value; } }
        public ScrollViewer ParteC4 { get { return partec4; } set { partec4 = value; } }

        /// <summary>
        /// Builds the container page for the pension-contribution sections from bridator XAML.
        /// </summary>
        public UCDatiPrevidenziali()
        {
            InitializeComponent();        
        }
    }
}
