using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali11.xaml
    /// </summary>
    public partial class UCDatiFiscali11 : UserControl
    {
        public UCDatiFiscali11()
        {
            // Builds this tax-data page from bridator markup; no further logic here.
            this.InitializeComponent();
        }
    }
}
