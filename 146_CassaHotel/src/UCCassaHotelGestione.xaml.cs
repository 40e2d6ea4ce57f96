/*
 * Code-behind that forwards button clicks, focus changes and double-clicks to a shared
 * CassaHotelVVM, which holds the state that the XAML bindings display. Its two lists work the same
 * way: a "nuovo" button asks the model for a new row and moves focus into it, a lost-focus event
 * saves the edited row, and a double-click loads the selected row back for editing. When the
 * control is loaded it sets its icons and clears the model's three enable flags. Two selection
 * handlers keep the current document's holder and referent records, and the holder's client id, in
 * line with the ids chosen in the pickers.
 */
using Controlli;
using CassaHotel.VVModel;
using GestioneAnagrafica.Model;
using Libreria;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Input;
using CassaHotel.Model;
using LibreriaHotel;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaHotelGestione.xaml
    /// </summary>
    public partial class UCCassaHotelGestione : UserControl
    {
        /// <summary>
        /// Shared view-model. It stays null when the parameterless constructor is used, so the
        /// selection handlers check it before use, while the other handlers use it directly.
        /// </summary>
        CassaHotelVVM model = null;

        public UCCassaHotelGestione()
        {
            InitializeComponent();
        }
        public UCCassaHotelGestione(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The same instance serves as DataContext, so the XAML bindings and these handlers
            // read and change one state.
            this.DataContext = model;
        }
        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Leaving the page goes through InfoPage.EsciPage with the model's list of open
            // controls.
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnNuovoIncasso_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.NuovoIncasso();
            // After a new payment row is created, focus goes to the payment-type combo, the first
            // field to fill.
            cmbIncasso.Focus();
        }

        private void btnCancellaIncasso_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CancellaIncasso();
        }

        private void Incasso_LostFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // Any payment field that loses focus pushes its current values to the model through
            // AggiornaIncasso.
            model.AggiornaIncasso();
        }

        private void listViewIncassi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewIncassi.SelectedItem != null)
            {
                Cassaincassi incasso = listViewIncassi.SelectedItem as Cassaincassi;
                // A row whose payment type has the same Id as model.TipoIncassoContanti is
                // ignored, so cash rows never open for editing from the list.
                if (incasso.TipoIncasso.Id == model.TipoIncassoContanti.Id)
                    return;

                model.ModificaIncasso(incasso);
                // Focus goes to the amount box, since ModificaIncasso has just loaded the row for
                // editing.
                txtImportoIncasso.Focus();
            }
        }

        private void btnNuovoSospeso_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.NuovoSospeso();
            // After a new suspended row is created, focus goes to the customer/supplier combo.
            cmbCliforSospeso.Focus();
        }

        private void btnCancellaSospeso_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CancellaSospeso();
        }

        private void Sospeso_LostFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AggiornaSospeso();
        }

        private void listViewSospesi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewSospesi.SelectedItem != null)
            {
                // The selected row goes to ModificaSospeso as Partite, and the user is taken
                // straight to its amount.
                model.ModificaSospeso(listViewSospesi.SelectedItem as Partite);
                txtImportoSospeso.Focus();
            }
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            bmpCancellaIncasso.Source = Varie.CaricaImmagine(@"Cancella.ico");
            bmpNuovoIncasso.Source = Varie.CaricaImmagine(@"Nuovo.ico");
            bmpCancellaSospeso.Source = Varie.CaricaImmagine(@"Cancella.ico");
            bmpNuovoSospeso.Source = Varie.CaricaImmagine(@"Nuovo.ico");
            // The detail, payment and suspended flags all start false on every load, so those
            // areas begin locked until the model sets the flags again.
            model.swAbilitaDettaglio = false;
            model.swAbilitaIncasso = false;
            model.swAbilitaSospeso = false;
        }

        /// <summary>
        /// This handler is shared by several XAML events and, like btnAggiorna_Click, only asks the
        /// model to recompute the total.
        /// </summary>
        private void AggiornaTotale(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AggiornaTotale();
        }

        private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AggiornaTotale();
        }

        private void btnStampa_Click(object sender, System.Windows.RoutedEventArgs e)
        {
        }
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
        }

        private void Intestatario_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model != null)
            {
                if (model.CassaCorrente != null)
                {
                    if (model.CassaCorrente.IdAnagraficaIntestatario != null)
                    {
                        // The holder record is looked up in the in-memory ListaAnagrafica by id.
                        // If no entry matches, it becomes null.
                        model.CassaCorrente.Intestatario = model.ListaAnagrafica.FirstOrDefault(x => x.Id == model.CassaCorrente.IdAnagraficaIntestatario);

                        // The client id comes from the first Clifor linked to the same registry
                        // id. For example, holder id 5 and a Clifor with IdAnagrafica 5 and Id 12
                        // give IdCliente 12. If nothing matches, IdCliente keeps its previous
                        // value.
                        Clifor clifor = model.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == model.CassaCorrente.IdAnagraficaIntestatario);
                        if (clifor != null)
                            model.CassaCorrente.IdCliente = clifor.Id;
                    }
                    else
                    {
                        // Clearing the holder id also clears both the holder record and the client
                        // id.
                        model.CassaCorrente.Intestatario = null;
                        model.CassaCorrente.IdCliente = null;
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern as the holder: keeps the referent record in step with bridator id, or null when
        /// the id is cleared.
        /// </summary>
        private void Referente_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model != null)
            {
                if (model.CassaCorrente != null)
                {
                    // Only the referent record follows the id here; no client id is derived,
                    // unlike for the holder.
                    if (model.CassaCorrente.IdAnagraficaReferente != null)
                        model.CassaCorrente.Referente = model.ListaAnagrafica.FirstOrDefault(x => x.Id == model.CassaCorrente.IdAnagraficaReferente);
                    else
                        model.CassaCorrente.Referente = null;
                }
            }
        }
    }
}
