/*
 * User control whose whole layout comes from its XAML, which the constructor loads through
 * InitializeComponent.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2014 {
    public partial class UCAnnotazioni0 : UserControl {
        public UCAnnotazioni0() {
            InitializeComponent();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e) {

        }
    }
}
