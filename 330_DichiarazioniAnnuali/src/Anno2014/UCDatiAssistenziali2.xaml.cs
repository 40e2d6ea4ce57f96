using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiAssistenziali2 : UserControl {
        /// <summary>
        /// Builds the third welfare page from bridator markup.
        /// </summary>
        public UCDatiAssistenziali2() {
            InitializeComponent();
        }
    }
}
