/*
 * List screen bound to the view model. Loading fills the list, the two text boxes and the combo
 * box all reapply the same filter, a double click opens the detail, and the button closes the page
 * by name.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Media3D;
using TipiIncentiviINPS.Model;
using TipiIncentiviINPS.VVModel;

namespace TipiIncentiviINPS {
    /// <summary>
    /// Logica di interazione per UCTipiIncentiviINPSVisualizza.xaml
    /// </summary>
    public partial class UCTipiIncentiviINPSVisualizza : UserControl {
        TipiIncentiviINPSVVM model = null;
        public UCTipiIncentiviINPSVisualizza(TipiIncentiviINPSVVM model) {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // Reads the rows again each time the control fires Loaded, replacing the collection;
            // the new list carries no filter until ApplicaFiltri runs again.
            model.CaricaTipiIncentiviINPS();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e) {
            model.VediPageDettaglio();
        }
        private void Button_Click(object sender, RoutedEventArgs e) {
            InfoGlobali.ChiudiPagina("TipiIncentiviINPS");
        }

        private void textBox1_TextChanged(object sender, TextChangedEventArgs e) {
            model.ApplicaFiltri();
        }

        private void textBox2_TextChanged(object sender, TextChangedEventArgs e) {
            model.ApplicaFiltri();
        }

        private void cboTipo_SelectionChanged(object sender, SelectionChangedEventArgs e) {
            model.ApplicaFiltri();
        }
    }
}
