using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali2.xaml
    /// </summary>
    public partial class UCDatiFiscali2 : UserControl
    {

        public UCDatiFiscali2()
        {
            // Builds this tax-data page from bridator markup; no further logic here.
            this.InitializeComponent();
        }
    }

}
