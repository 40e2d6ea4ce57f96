using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiAssistenziali1 : UserControl {
        /// <summary>
        /// Builds the second welfare page from bridator markup.
        /// </summary>
        public UCDatiAssistenziali1() {
            InitializeComponent();
        }
    }
}
