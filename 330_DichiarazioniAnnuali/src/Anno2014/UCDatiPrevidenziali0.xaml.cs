using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiPrevidenziali0 : UserControl {
        /// <summary>
        /// Builds the first social-security page from bridator markup.
        /// </summary>
        public UCDatiPrevidenziali0() {
            InitializeComponent();
        }
    }
}
