using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali2 : UserControl {
        /// <summary>
        /// Builds the third tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali2() {
            InitializeComponent();
        }
    }
}
