using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali1.xaml
    /// </summary>
    public partial class UCDatiFiscali1 : UserControl
    {
        public UCDatiFiscali1()
        {
            // Builds this tax-data page from bridator markup; no further logic here.
            this.InitializeComponent();
        }
    }
}
