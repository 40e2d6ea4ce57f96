using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiFiscali4 : UserControl {
        /// <summary>
        /// Builds the fifth tax page from bridator markup.
        /// </summary>
        public UCDatiFiscali4() {
            InitializeComponent();
        }
    }
}
