/*
 * Window that binds to the Rapportilavoro passed in and closes when its button is clicked.
 */
using Controlli;
using RapportiLavoro.Model;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro {
    /// <summary>
    /// Logica di interazione per WPFANF43.xaml
    /// </summary>
    public partial class WPFANF43 : Window {
        public WPFANF43(Rapportilavoro rapporto) {
            InitializeComponent();
            this.DataContext = rapporto;
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
            Close();
        }

    }
}
