using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali1 : UserControl {
        /// <summary>
        /// Builds the second tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali1() {
            InitializeComponent();
        }
    }
}
