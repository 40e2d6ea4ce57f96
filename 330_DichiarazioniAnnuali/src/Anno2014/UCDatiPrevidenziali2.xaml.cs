using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiPrevidenziali2 : UserControl {
        /// <summary>
        /// Builds the third social-security page from bridator markup.
        /// </summary>
        public UCDatiPrevidenziali2() {
            InitializeComponent();
        }
    }
}
