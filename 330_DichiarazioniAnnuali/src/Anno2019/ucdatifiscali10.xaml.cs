using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali10.xaml
    /// </summary>
    public partial class UCDatiFiscali10 : UserControl
    {
        public UCDatiFiscali10()
        {
            // Builds this tax-data page from bridator markup; no further logic here.
            this.InitializeComponent();
        }
    }
}
