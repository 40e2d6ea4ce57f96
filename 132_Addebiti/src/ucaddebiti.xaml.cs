/*
 * Main charge screen: the constructor binds the shared AddebitiVVM as DataContext and hands the
 * model this control and the arrangements grid, and most handlers then forward straight to model
 * methods. Price edits by double-click on either list, and voucher deletion, pass through one gate
 * on swAbilitatoModificaPrezzi. Choosing a room, entity or guest sets the model's current
 * recipient and reloads its charges. The room box refuses to release keyboard focus for a room the
 * model cannot match.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Addebiti.VVModel;
using Addebiti.Model;

namespace Addebiti
{
    /// <summary>
    /// Logica di interazione per UCAddebiti.xaml
    /// </summary>
    public partial class UCAddebiti : UserControl
    {
        AddebitiVVM model = null;

        public UCAddebiti()
        {
            InitializeComponent();
        }

        public UCAddebiti(AddebitiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            // These two references are assigned only here, so a UCAddebiti built with the
            // parameterless constructor leaves model null and registers nothing.
            this.model.GrigliaArrangiamenti = GrigliaArrangiamenti;
            this.model.UCG = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Addebiti");
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                if (!ConsentiModificaAddebito()) return;
                // The as cast yields null for an item of another type, and that null is passed on
                // unchanged.
                model.ModificaAddebito(listView1.SelectedItem as Addebiti.Model.Addebiti);
            }
        }

        private bool ConsentiModificaAddebito()
        {
            // Returns exactly the model flag; a false flag makes both double-click edits and
            // btnCancellaBuono do nothing, with no message.
            if (!model.swAbilitatoModificaPrezzi) return false;
            return true;
        }

        private void listViewArrangiamenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewArrangiamenti.SelectedItem != null)
            {
                if (!ConsentiModificaAddebito()) return;
                model.ModificaAddebito(listViewArrangiamenti.SelectedItem as Addebiti.Model.Addebiti);
            }
        }

        private void btnPassaggi_Click(object sender, RoutedEventArgs e)
        {
            model.PassaggiAddebiti();
        }

        private void btnIncasso_Click(object sender, RoutedEventArgs e)
        {
            model.IncassoAddebiti(false);
        }

        private void btnIncasso_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.IncassoAddebiti(true);
        }

        private void btnAddebito_Click(object sender, RoutedEventArgs e)
        {
            model.CambioAddebiti();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoAddebito();
        }

        private void txtCamera_GotFocus(object sender, RoutedEventArgs e)
        {
            // Entering the room box clears the guest list; CaricaOspiti fills it again when the
            // box loses focus.
            model.ListaOspiti = null;
        }
        
        private void txtCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string camera = txtCamera.Text.ToString();
            // An empty box lets focus leave with no check.
            if (string.IsNullOrEmpty(camera)) return;

            // Setting Handled in this preview event cancels the focus change. VerificaParcheggio
            // runs only when no recipient has that Camera, because && stops early; e.g. room 101
            // with no match and a false check keeps focus in the box.
            if ( model.ListaDestinatari.Where(x => x.Camera == camera).Count() == 0 &&
                !model.VerificaParcheggio(camera))
                e.Handled = true;
        }

        /// <summary>
        /// Ricerca una camera, se esiste aggiorna lista ospiti e lista addebiti
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void txtCamera_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaOspiti();
        }

        private void cmbEntita_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbEntita.SelectedItem != null)
            {
                // The room filter and guest list are cleared first, so the loaded charges belong
                // to the chosen entity alone.
                model.CameraFiltro = string.Empty;
                model.ListaOspiti = null;
                model.DestinatarioCorrente = cmbEntita.SelectedItem as Addebiti.Model.Destinatari;
                model.CaricaAddebiti(model.DestinatarioCorrente);
            }
        }

        private void cmbOspite_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbOspite.SelectedItem == null) return;
            // In fuori produzione mode, choosing a guest changes nothing.
            if (model.swFuoriProduzione) return;
            bool swCambioDest = false;

            Addebiti.Model.Destinatari d = cmbOspite.SelectedItem as Addebiti.Model.Destinatari;
            // A real recipient (Id not 0) loads its own charges; Id 0 loads charges for the whole
            // guest list and makes ListaOspiti[1] current, so that list needs at least two entries
            // here.
            if (d.Id != 0)
            {
                model.CaricaAddebiti(d);
                // swCambioDest is set only when the chosen recipient differs from the current one,
                // so the blocked warning appears on a change and never in the Id 0 branch.
                if (model.DestinatarioCorrente != d) swCambioDest = true;
                model.DestinatarioCorrente = d;
            }
            else
            {
                model.CaricaAddebiti(model.ListaOspiti);
                model.DestinatarioCorrente = model.ListaOspiti[1];
            }

            // A null swBloccoAddebiti counts as not blocked.
            if (swCambioDest && (model.DestinatarioCorrente.swBloccoAddebiti ?? false))
                MessageBox.Show("Attenzione per questo ospite risultano bloccati gli addebiti.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrEmpty(txtCamera.Text.ToString())) txtCamera.Focus();
            // Totals are recomputed on load only when a non-empty charge list is already present.
            if (model.ListaAddebiti!=null && model.ListaAddebiti.Count()!=0) model.CalcolaTotali();
        }
        
        private void cmbStrutturaRicettiva_LostFocus(object sender, RoutedEventArgs e)
        {
        }

        private void btnSiTutto_Click(object sender, RoutedEventArgs e)
        {
            // The Si tutto and Si cliente buttons differ only in the string passed to
            // SelezionaTutto.
            model.SelezionaTutto("");
        }

        private void btnNoTutto_Click(object sender, RoutedEventArgs e)
        {
            model.DeselezionaTutto();
        }

        private void btnSiCliente_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTutto("C");
        }

        private void VisualizzaListaArrangiamenti(object sender, RoutedEventArgs e)
        {
            // Only Collapsed counts as hidden; a Visible or Hidden grid goes to the else branch
            // and is collapsed.
            if (GrigliaArrangiamenti.Visibility == Visibility.Collapsed)
            {
                GrigliaArrangiamenti.Visibility = Visibility.Visible;
                btnArrangiamenti.Content = "Nascondi arrangiamenti";
            }
            else
            {
                GrigliaArrangiamenti.Visibility = Visibility.Collapsed;
                btnArrangiamenti.Content = "Visualizza arrangiamenti";

                // se nascondo la griglia deseleziona tuttoe  azzero i totali
                foreach (var a in model.ListaAddebitiSoggiorno)
                {
                    a.Selezione = false;
                }
                model.CalcolaTotali();
            }

        }

        private void CalcolaTotali(object sender, RoutedEventArgs e)
        {
            model.CalcolaTotali();
        }

        private void btnSiReparto_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaReparto();
        }

        private void btnCancellaBuono_Click(object sender, RoutedEventArgs e)
        {
            if (!ConsentiModificaAddebito()) return;
            model.CancellaBuono();
        }

        /// <summary>
        /// Takes MouseButtonEventArgs, so it is wired to a mouse-button event rather than Click.
        /// </summary>
        private void btnFuoriProduzione_Click(object sender, MouseButtonEventArgs e)
        {
            model.FuoriProduzione();
        }

        private void btnSelezionaBuono_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaBuono();
        }

        private void btnCambiaReparto_Click(object sender, RoutedEventArgs e)
        {
            model.CambiaReparto();
        }
    }
}
