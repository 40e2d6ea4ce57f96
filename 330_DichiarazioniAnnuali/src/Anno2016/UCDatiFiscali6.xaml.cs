using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali6.xaml
    /// </summary>
    public partial class UCDatiFiscali6 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali6.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali6()
        {
            InitializeComponent();
        }
    }
}
