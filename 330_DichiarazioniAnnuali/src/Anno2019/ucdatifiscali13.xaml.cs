using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali13.xaml
    /// </summary>
    public partial class UCDatiFiscali13 : UserControl
    {
        public UCDatiFiscali13()
        {
            // Builds this tax-data page from bridator markup; no further logic here.
            this.InitializeComponent();
        }
    }
}
