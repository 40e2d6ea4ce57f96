using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiPrevidenziali3 : UserControl {
        /// <summary>
        /// Builds the fourth social-security page from bridator markup.
        /// </summary>
        public UCDatiPrevidenziali3() {
            InitializeComponent();
        }
    }
}
