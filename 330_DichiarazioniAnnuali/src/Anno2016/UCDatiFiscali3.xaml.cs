using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali3.xaml
    /// </summary>
    public partial class UCDatiFiscali3 : UserControl
    {
        /// <summary>
        /// Builds the controls declared in UCDatiFiscali3.xaml; the markup holds no named elements.
        /// </summary>
        public UCDatiFiscali3()
        {
            InitializeComponent();
        }
    }
}
