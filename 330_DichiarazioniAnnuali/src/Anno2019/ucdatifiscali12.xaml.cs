using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali12.xaml
    /// </summary>
    public partial class UCDatiFiscali12 : UserControl
    {
        public UCDatiFiscali12()
        {
            // Builds this tax-data page from bridator markup; no further logic here.
            this.InitializeComponent();
        }
    }
}
