/*
 * Modal dialog bound to a shared RapportiLavoroVVM. Its two buttons set DialogResult to true or
 * false, and the caller reads that value from ShowDialog.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;

namespace RapportiLavoro {
    /// <summary>
    /// Logica di interazione per WPFContoCorrente.xaml
    /// </summary>
    public partial class WPFContoCorrente : Window {
        RapportiLavoroVVM model;
        public WPFContoCorrente(RapportiLavoroVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
            // Setting DialogResult only works while the window is shown with ShowDialog, and it
            // also ends the dialog.
            DialogResult = true;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e) {
            DialogResult = false;
            Close();
        }
    }
}
