using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiAssistenziali3 : UserControl {
        /// <summary>
        /// Builds the fourth welfare page from bridator markup.
        /// </summary>
        public UCDatiAssistenziali3() {
            InitializeComponent();
        }
    }
}
