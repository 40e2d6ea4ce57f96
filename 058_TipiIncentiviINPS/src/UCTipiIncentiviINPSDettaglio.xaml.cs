/*
 * Detail editor for the current incentive, bound to the shared view model. Its buttons create a
 * blank item, save or delete through the view model, and leave via the navigation stack.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using TipiIncentiviINPS.VVModel;

namespace TipiIncentiviINPS {
    /// <summary>
    /// Logica di interazione per UCTipiIncentiviINPSDettaglio.xaml
    /// </summary>
    public partial class UCTipiIncentiviINPSDettaglio : UserControl {
        TipiIncentiviINPSVVM model = null;
        public UCTipiIncentiviINPSDettaglio() {
            InitializeComponent();
        }

        public UCTipiIncentiviINPSDettaglio(TipiIncentiviINPSVVM model) {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // Editing is switched off on every load and turned on, with the three action buttons
            // shown, only in debug mode.
            model.swModifica = false;
            if (InfoGlobali.ModalitaDebug) {
                model.swModifica = true;
                btnNuovo.Visibility = System.Windows.Visibility.Visible;
                btnAggiorna.Visibility = System.Windows.Visibility.Visible;
                btnCancella.Visibility = System.Windows.Visibility.Visible;
            }
        }
        private void Button_Click(object sender, RoutedEventArgs e) {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e) {
            // The blank item replaces the current one and is not part of the loaded list; it
            // reaches the database only when Aggiorna saves it.
            model.IncentiviINPSCorrente = new TipiIncentiviINPS.Model.Incentiviinps();
            txtCodice.Focus();
        }
        private void Aggiorna_Click(object sender, RoutedEventArgs e) {
            model.AggiornaIncentivo();
        }
        private void Cancella_Click(object sender, RoutedEventArgs e) {
            model.CancellaIncentivo();
        }
    }
}
