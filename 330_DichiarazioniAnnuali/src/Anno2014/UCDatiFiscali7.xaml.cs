using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali7 : UserControl {
        /// <summary>
        /// Builds the eighth tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali7() {
            InitializeComponent();
        }
    }
}
