using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali3 : UserControl {
        /// <summary>
        /// Builds the fourth tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali3() {
            InitializeComponent();
        }
    }
}
