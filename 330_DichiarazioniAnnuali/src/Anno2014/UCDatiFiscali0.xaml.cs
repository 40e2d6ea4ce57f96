using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali0 : UserControl {
        /// <summary>
        /// Builds the first tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali0() {
            InitializeComponent();
        }
    }
}
