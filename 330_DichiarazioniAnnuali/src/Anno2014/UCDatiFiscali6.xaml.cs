using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali6 : UserControl {
        /// <summary>
        /// Builds the seventh tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali6() {
            InitializeComponent();
        }
    }
}
