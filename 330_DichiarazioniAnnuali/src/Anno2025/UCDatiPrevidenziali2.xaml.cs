using System.Windows;
using System.Windows.Controls;

using Microsoft.Win32;



namespace DichiarazioniAnnuali.Anno2025
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali2.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali2 : UserControl
    {
        /// <summary>
        /// Loads an empty XAML, so this section shows nothing until other code fills it.
        /// </summary>
        public UCDatiPrevidenziali2()
        {
            InitializeComponent();
        }
    }
}
