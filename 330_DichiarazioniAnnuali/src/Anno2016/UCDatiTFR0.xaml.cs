using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiTFR0.xaml
    /// </summary>
    public partial class UCDatiTFR0 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiTFR0.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiTFR0()
        {
            InitializeComponent();
        }
    }
}
