using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCDatiPrevidenziali1 : UserControl {
        /// <summary>
        /// Builds the second social-security page from bridator markup.
        /// </summary>
        public UCDatiPrevidenziali1() {
            InitializeComponent();
        }
    }
}
