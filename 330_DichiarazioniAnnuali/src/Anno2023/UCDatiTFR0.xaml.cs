using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCDatiTFR0.xaml
    /// </summary>
    public partial class UCDatiTFR0 : UserControl
    {
        /// <summary>
        /// Only loads the layout from the XAML; the data comes from the inherited DataContext.
        /// </summary>
        public UCDatiTFR0()
        {
            InitializeComponent();
        }
    }
}
