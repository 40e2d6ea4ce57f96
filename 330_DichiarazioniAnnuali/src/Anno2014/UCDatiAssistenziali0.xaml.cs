using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiAssistenziali0 : UserControl {
        /// <summary>
        /// Builds the first welfare page from bridator markup.
        /// </summary>
        public UCDatiAssistenziali0() {
            InitializeComponent();
        }
    }
}
