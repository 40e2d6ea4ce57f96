using System.Windows;
using System.Windows.Controls;

using Microsoft.Win32;



namespace DichiarazioniAnnuali.Anno2025
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali5.xaml
    /// </summary>
    public partial class UCDatiFiscali5 : UserControl
    {
        /// <summary>
        /// Loads an empty XAML, so the section has no content until other code adds some.
        /// </summary>
        public UCDatiFiscali5()
        {
            InitializeComponent();
        }
    }
}
