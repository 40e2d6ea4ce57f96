using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using Newtonsoft.Json;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali0.xaml
    /// </summary>
    public partial class UCDatiFiscali0 : UserControl
    {
        /// <summary>
        /// Builds the first tax-data page from bridator markup; no further logic here.
        /// </summary>
        public UCDatiFiscali0()
        {
            this.InitializeComponent();
        }
    }
}
