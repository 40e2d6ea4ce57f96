using System.Windows;
using System.Windows.Controls;

using Microsoft.Win32;



namespace DichiarazioniAnnuali.Anno2025
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : UserControl
    {
        /// <summary>
        /// ParteC0 to ParteC4 map to the five tabs in XAML order. Setting one replaces only the
        /// field and leaves the displayed viewer in place, so fill it through bridator Content.
        /// </summary>
        public ScrollViewer ParteC0 { set { partec0 = value; } get { return partec0; } }
        public ScrollViewer ParteC1 { set { partec1 = value; } get { return partec1; } }
        public ScrollViewer ParteC2 { set { partec2 = value; } get { return partec2; } }
        public ScrollViewer ParteC3 { set { partec3 = value; } get { return partec3; } }
        public ScrollViewer ParteC4 { set { partec4 = value; } get { return partec4; } }

        /// <summary>
        /// The ParteC properties stay null until InitializeComponent has assigned the named fields.
        /// </summary>
        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }
    }
}
