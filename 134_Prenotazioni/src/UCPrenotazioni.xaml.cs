/*
 * Booking list screen: button clicks and list gestures go to the shared PrenotazioniVVM, which
 * owns the list, the filters and the actions, while this class mostly passes on the selected
 * booking. Before a booking is opened for edit, the list view's current sort column and direction
 * are copied into the view model, and the booking is reloaded by its number. Each right click
 * rebuilds the context menu from the selected row's room totals, with the booking number stored in
 * each item's Tag for the click handlers. The filter reset and the cancellation report write
 * view-model filter state directly before the model runs.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    public partial class UCPrenotazioni : UserControl
    {
        /// <summary>
        /// Shared view model, also used as DataContext, so the bindings and these handlers act on
        /// the same state.
        /// </summary>
        private PrenotazioniVVM model = null;
        /// <summary>
        /// The menu attached in the constructor starts empty; the right-click handler replaces it
        /// whenever a row is selected.
        /// </summary>
        private ContextMenu contextmenu = new ContextMenu();

        public UCPrenotazioni(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            listView1.ContextMenu = contextmenu;
            InfoPage.ImpostaDimensioniSchermo(this);
            // Width is read after the screen-size helper has run, so the clear-filters button
            // appears only when that helper leaves the control at least 1070 wide.
            if (this.Width >= 1070)
                btnPulisciFiltri.Visibility = Visibility.Visible;
            if (InfoGlobali.LicenzaUso == "1062")
            {
                // Column index 20 is widened to 100, so the grid view must have at least 21
                // columns or the indexer throws.
                GridView dati = (GridView)listView1.View;
                dati.Columns[20].Width = 100;
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Main.MainWindow.RefreshPages();
            InfoGlobali.ChiudiPagina("Prenotazioni");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The report receives the list as it is currently filtered in the view model, not a
            // new query.
            Main.ElsatixRepo d = new Main.ElsatixRepo(model.ListaPrenotazioni, "Prenotazioni.rdlc");
            d.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Model.Prenotazioni riga = (Model.Prenotazioni)listView1.SelectedItem;
            if (riga == null) return;
            // Reloads the booking by bridator number so the edit works on a fresh copy rather than the
            // list row.
            riga = model.GetPrenotazione(riga.Progressivo);
            // The sort state is stored in the model before Modifica runs, the same order the
            // automatic-assignment handler follows.
            model.ColonnaOrdinamento = listView1.ColonnaOrdinamento;
            model.TipoOrdinamento = listView1.TipoOrdinamento;
            model.Modifica(riga);
        }

        private void btnRicercaNumero_Click(object sender, RoutedEventArgs e)
        {
            Controlli.InputBox ib = new Controlli.InputBox("Numero prenotazione", Controlli.TipoTexbox.Numerico, 10);
            ib.ShowDialog();
            // Only a false result returns here; a null result goes on to the conversion.
            if (ib.DialogResult == false) return;
            int Numero = Convert.ToInt32(ib.Valore);
            // A number of zero is ignored unless debug mode is on, and a booking that isn't found
            // ends the search without a message.
            if (Numero == 0 && InfoGlobali.ModalitaDebug == false) return;
            Model.Prenotazioni p = model.GetPrenotazione(Numero);
            if (p == null) return;
            model.Modifica(p);
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            // Reloads the list with the filter values bound to the view model.
            model.GetPrenotazioni();
        }

        /// <summary>
        /// Rebuilds the context menu on every right click so bridator entries match the selected
        /// booking; with no selection the previous menu is left in place.
        /// </summary>
        private void listView1_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Model.Prenotazioni riga = listView1.SelectedItem as Model.Prenotazioni;
            if (riga == null) return;
            contextmenu = new ContextMenu();
            MenuItem cmi = new MenuItem();
            cmi.Header = "Storico";
            // Each entry carries the booking number in bridator Tag; the click handlers read it back as
            // int?.
            cmi.Tag = riga.Progressivo;
            cmi.Click += storico_Click;
            contextmenu.Items.Add(cmi);
            // With TotaleCamereT equal to 1 the menu holds Storico, Assegna camera and Assegna
            // autom.; with TotaleCamereT 0 and TotaleCamereC 1 it holds Storico and Cambio camera;
            // any other totals leave only Storico.
            if (riga.TotaleCamereT == 1)
            {
                cmi = new MenuItem();
                cmi.Header = "Assegna camera";
                cmi.Tag = riga.Progressivo;
                cmi.Click += assegna_Click;
                contextmenu.Items.Add(cmi);
            }
            if (riga.TotaleCamereT == 0 && riga.TotaleCamereC == 1)
            {
                cmi = new MenuItem();
                cmi.Header = "Cambio camera";
                cmi.Tag = riga.Progressivo;
                cmi.Click += cambioassegnazione_Click;
                contextmenu.Items.Add(cmi);
            }
            if (riga.TotaleCamereT == 1)
            {
                cmi = new MenuItem();
                cmi.Header = "Assegna autom.";
                cmi.Tag = riga.Progressivo;
                cmi.Click += assegnaautom_Click;
                contextmenu.Items.Add(cmi);
            }
            listView1.ContextMenu = contextmenu;
        }

        private void storico_Click(object sender, RoutedEventArgs e)
        {
            // The "as int?" cast gives null when the Tag isn't a boxed int.
            model.StoricoPrenotazione((sender as MenuItem).Tag as int?);
        }

        private void assegna_Click(object sender, RoutedEventArgs e)
        {
            model.AssegnaCamera((sender as MenuItem).Tag as int?);
        }

        private void cambioassegnazione_Click(object sender, RoutedEventArgs e)
        {
            model.CambiaCamera((sender as MenuItem).Tag as int?);
        }

        private void assegnaautom_Click(object sender, RoutedEventArgs e)
        {
            // Unlike the other menu handlers, this one reads the current selection instead of the
            // Tag, and it opens the booking for edit before the automatic assignment, so
            // AssegnaCameraAutomatica runs only after Modifica returns.
            Model.Prenotazioni riga = (Model.Prenotazioni)listView1.SelectedItem;
            if (riga == null) return;
            riga = model.GetPrenotazione(riga.Progressivo);
            model.ColonnaOrdinamento = listView1.ColonnaOrdinamento;
            model.TipoOrdinamento = listView1.TipoOrdinamento;
            model.Modifica(riga);
            model.AssegnaCameraAutomatica();
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            model.StampaElenco();
        }

        private void btnPresenti_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoPresenti();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // When the search type setting is "I", the customer combo searches on
            // DescrizioneInterna.
            if (InfoGlobali.TipoRicercaAnagrafica == "I") cbrClifor.SearchMemberPath = "DescrizioneInterna";
            model.GetPrenotazioni();
        }

        private void btnLibere_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCamereLibere();
        }

        private void btnPulisciFiltri_Click(object sender, RoutedEventArgs e)
        {
            // Clears every filter field and switch, then leaves only the states coded CO, AC and
            // OP selected.
            model.DataInizioFiltro = null;
            model.DataFineFiltro = null;
            model.swSoloDateArrivo = false;
            model.DescrizioneFiltro = string.Empty;
            model.CliforFiltro = null;
            model.ReferenteFiltro = null;
            model.CanaleFiltro = null;
            model.MercatoFiltro = null;
            model.VoucherFiltro = null;
            model.swCamereDaAssegnare = false;
            model.swSoloScadute = false;
            foreach (Libreria.GestioneTabelle.Tabelle riga in model.ListaStatoFiltro) riga.Selezionato = false;
            // First throws InvalidOperationException if any of these codes is missing from
            // ListaStatoFiltro.
            model.ListaStatoFiltro.First(x => x.Codice == "CO").Selezionato = true;
            model.ListaStatoFiltro.First(x => x.Codice == "AC").Selezionato = true;
            model.ListaStatoFiltro.First(x => x.Codice == "OP").Selezionato = true;
        }

        private void btnCancellazioni_Click(object sender, RoutedEventArgs e)
        {
            // Each run starts from the same defaults: every cancellation type is selected except
            // ER and AC, and the ordering, valuation and date options are reset before the filter
            // dialog opens.
            foreach (Libreria.GestioneTabelle.Tabelle riga in model.ListaTipiCancellazione)
            {
                switch (riga.Codice)
                {
                    case "ER":
                    case "AC":
                        riga.Selezionato = false;
                        break;
                    default:
                        riga.Selezionato = true;
                        break;
                }
            }
            model.swOrdinamentoAlfabetico = false;
            model.swValorizzazioneCancellazioni = false;
            model.DataInizioCancellazioni = null;
            model.DataFineCancellazioni = null;
            WPFPrenotazioniFiltriCancellazione wpfcanc = new WPFPrenotazioniFiltriCancellazione(model);
            wpfcanc.ShowDialog();
            // Only a true result produces the report; cancelling or closing the window returns
            // without it.
            if (wpfcanc.DialogResult == false || wpfcanc.DialogResult == null) return;
            model.ElencoCancellazioni();
        }

        private void btnAcconti_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoAcconti();
        }

        public void Dispose()
        {
            // Releases the cbrClifor and cbRefPrenotazione controls.
            cbrClifor.Dispose();
            cbRefPrenotazione.Dispose();
        }

        private void button1_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            if ((InfoGlobali.LicenzaUso == "905" || InfoGlobali.LicenzaUso == "9999") && DateTime.Today == new DateTime(2018, 3, 27))
                model.ImportazioneUmbria();
        }

        private void btnPreventivi_Click(object sender, RoutedEventArgs e)
        {
            model.Preventivi();
        }

        private void btnEmail_Click(object sender, RoutedEventArgs e)
        {
            model.EmailMassive();
        }

        private void btnLibere_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // Releasing the right button on the free-rooms button runs the booking history check
            // instead of the free-rooms report.
            model.VerificaStoricoPrenotazioni();
        }

        private void btnFiltra_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Re-sorts the loaded list by booking date and then by number, both descending, by
            // replacing the collection.
            model.ListaPrenotazioni = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazioni>(model.ListaPrenotazioni.OrderByDescending(o => o.DataPrenotazione).ThenByDescending(o => o.Progressivo));
            // The column moves happen only once: afterwards column 0 holds the former index 19,
            // not Numero, so later right clicks only re-sort. Each Move index refers to the
            // positions left by the moves before it.
            if (((GridView)listView1.View).Columns[0].Header.ToString() != "Numero") return;
            ((GridView)listView1.View).Columns.Move(0, 3);
            ((GridView)listView1.View).Columns.Move(19, 0);
            ((GridView)listView1.View).Columns.Move(14, 4);
            ((GridView)listView1.View).Columns.Move(14, 5);
            ((GridView)listView1.View).Columns.Move(20, 6);
        }
    }
}
