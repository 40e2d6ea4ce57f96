/*
 * Lets the user split an account's detail lines between two lists, ListaConto1 and ListaConto2, on
 * a shared ContoVVM that is also the DataContext. On load, the current cash record's details are
 * copied into list 1, numbered by Ordine and linked to their service and department, and list 2
 * starts empty. ContoAttivo (1 or 2) picks the list that the context menu, moves and emptying act
 * on. Most actions call a view-model method and then AggiornaTotali. btnAggiorna_Click calls
 * AggiornaManipolazione only when DifferenzaConti is zero.
 */
using System;
using System.Collections.ObjectModel;
using Controlli;
using LibreriaHotel;
using Conto.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Conto.VVModel;
using Libreria.ConstantiGlobali;
using System.Linq;

namespace Conto
{
    /// <summary> Logica di interazione per UCContoManipolazione.xaml</summary>
    public partial class UCContoManipolazione : UserControl
    {
        /// <summary>
        /// Stays null with the parameterless constructor; the model, DataContext and popup wiring
        /// are set only by the ContoVVM constructor.
        /// </summary>
        ContoVVM model = null;
        /// <summary>
        /// One menu instance shared by both list views; CreaPopup refills this same object instead
        /// of creating a new one.
        /// </summary>
        private ContextMenu popupMenu = new ContextMenu();

        public UCContoManipolazione()
        {
            InitializeComponent();
        }
        public UCContoManipolazione(ContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // CreaPopup returns the same popupMenu it clears and refills, so both list views keep
            // sharing one menu.
            popupMenu = CreaPopup();
            this.listViewConto1.ContextMenu = popupMenu;
            this.listViewConto2.ContextMenu = popupMenu;
            this.popupMenu.Opened += popupMenu_Opened;
        }
        /// <summary>
        /// Clears before re-adding the three entries so that calling it on every menu opening does
        /// not duplicate them.
        /// </summary>
        internal ContextMenu CreaPopup()
        {
            popupMenu.Items.Clear();
            popupMenu.Items.Add(CreaRigoPopup("Inserisci"));
            popupMenu.Items.Add(CreaRigoPopup("Sposta su"));
            popupMenu.Items.Add(CreaRigoPopup("Sposta giu"));
            return popupMenu;
        }
        /// <summary>
        /// The header text is also the command key matched by EseguiComandoPopup's switch, so
        /// renaming an entry means changing the matching case too.
        /// </summary>
        private MenuItem CreaRigoPopup(String Content)
        {
            var menuItem = new MenuItem();
            menuItem.Header = Content;
            menuItem.Click += EseguiComandoPopup;
            return menuItem;
        }
        private void popupMenu_Opened(object sender, RoutedEventArgs e)
        {
            // Takes the list of the active account: listViewConto2 when ContoAttivo is 2,
            // otherwise listViewConto1.
            Controlli.ListView listView = listViewConto1;
            if (model.ContoAttivo == 2)
                listView = listViewConto2;

            if (listView.SelectedItem != null)
            {
                // Syncs the model's current detail with the right-clicked selection before a
                // command runs.
                model.CassaDettaglioCorrente = listView.SelectedItem as Cassadettaglio;
            }
            popupMenu = CreaPopup();
            listView.ContextMenu = popupMenu;
        }
        /// <summary>
        /// Works on the selected row of the active list and does nothing if no row is selected. The
        /// row's Ordine, cast to short, is the position passed to the model.
        /// </summary>
        public void EseguiComandoPopup(object sender, RoutedEventArgs e)
        {
            Cassadettaglio dettaglio = null;
            if (model.ContoAttivo == 1) //listViewConto1
            { if (listViewConto1.SelectedItem != null) dettaglio = listViewConto1.SelectedItem as Cassadettaglio; }
            else
            { if (listViewConto2.SelectedItem != null) dettaglio = listViewConto2.SelectedItem as Cassadettaglio; }
            if (dettaglio == null) return;
            MenuItem clickedMenu = (MenuItem)sender;

            switch (clickedMenu.Header.ToString())
            {
                case "Inserisci":
                    model.InserisciDettaglio((short)dettaglio.Ordine);
                    cmbServizi.Focus();
                    break;
                case "Sposta su":
                    // "S" moves the row up and "G" moves it down.
                    model.SpostaDettaglio((short)dettaglio.Ordine, "S");
                    break;
                case "Sposta giu":
                    model.SpostaDettaglio((short)dettaglio.Ordine, "G");
                    break;
            }
            popupMenu.IsOpen = false;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }
        //---- listViewDettaglio_MouseDoubleClick
        private void listViewDettaglio_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-click edits are ignored while swAbilitaModifica is false.
            if (model.swAbilitaModifica == false) return;

            var listView = (Controlli.ListView)sender;
            // Takes the active account from the last character of the list view's name, e.g.
            // listViewConto2 gives 2, so both list names must end in 1 or 2.
            model.ContoAttivo = Convert.ToInt16(listView.Name.Substring(listView.Name.Length - 1, 1));

            if (listView.SelectedItem != null)
            {
                Cassadettaglio dettaglio = listView.SelectedItem as Cassadettaglio;

                model.ModificaDettaglio(dettaglio);
                // Focus goes to the service combo so editing starts from the service.
                cmbServizi.Focus();
            }

        }

        private void btnNuovoDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoDettaglio();
            cmbServizi.Focus();
        }

        private void btnSalvaDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDettaglio();
        }

        private void btnCancellaDettaglio_Click(object sender, RoutedEventArgs e)
        {
            // Totals are recomputed after the removal so both accounts stay consistent.
            model.CancellaDettaglio();
            model.AggiornaTotali();
        }
        /// <summary>
        /// Leaving the VAT field commits the line and opens a new one, returning focus to the
        /// service combo for fast entry.
        /// </summary>
        private void cbrCodiceIva_LostFocus(object sender, RoutedEventArgs e)
        {
            model.AggiornaDettaglio();
            model.NuovoDettaglio();
            cmbServizi.Focus();
        }
        //---- cmbServizi_SelectedItemChanged
        private void cmbServizi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Ignores selection changes when no model or current detail exists, e.g. while the
            // control is initializing.
            if (model == null || model.CassaDettaglioCorrente == null) return;

            var servizioSel = cmbServizi.SelectedItem as Servizi;

            if (servizioSel == null)
            {
                model.CassaDettaglioCorrente.IdServizi = null;
            }
            else
            {
                // Sets the service and derives the VAT code only when the service actually
                // changes, so a VAT code edited on the same service is not overwritten.
                if (model.CassaDettaglioCorrente.IdServizi == null || (servizioSel.Id != model.CassaDettaglioCorrente.IdServizi))
                {
                    model.CassaDettaglioCorrente.IdServizi = servizioSel.Id;
                    model.CassaDettaglioCorrente.CodiceIva =
                            VarieHotel.CodiceIvaServizio(servizioSel.CodiceIva, servizioSel.swCodiceIvaServiziAlberghieri, model.DatiGeneraliHotel.CodiceIvaServiziAlberghieri);
                }

                // Copies the service description only into an empty description, keeping text the
                // user typed.
                if (string.IsNullOrEmpty(model.CassaDettaglioCorrente.Descrizione)) model.CassaDettaglioCorrente.Descrizione = servizioSel.Descrizione;

                //---- Reparto
                model.CaricaRepartiServizioManipolazione(servizioSel);

                // The department combo is enabled only when the service has more than one
                // department.
                if (model.ListaReparti != null)
                {
                    if (model.ListaReparti.Count() > 1)
                        cmbReparto.IsEnabled = true;
                    else
                        cmbReparto.IsEnabled = false;
                }
                // The guest count can take focus only for services of type "A".
                if (servizioSel.htlTipoServizio == "A")
                    txtOspiti.Focusable = true;
                else
                    txtOspiti.Focusable = false;

            }
        }
        /// <summary>
        /// Valore is ValoreUnitario, multiplied by NumeroOspiti when the service charges per person
        /// and by Quantita; null or zero factors are skipped. Example: unit 50, 2 guests per
        /// person, quantity 3 gives 50 × 2 × 3 = 300.
        /// </summary>
        private void AggiornaValore(Object sender, RoutedEventArgs e)
        {
            if (model.CassaDettaglioCorrente == null) return;

            model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.ValoreUnitario;
            if (model.CassaDettaglioCorrente.Valore.IsNullOrZero() == false)
            {
                if (model.CassaDettaglioCorrente.NumeroOspiti.IsNullOrZero() == false && model.CassaDettaglioCorrente.Servizio.htlswAddebitoPersona == true)
                    model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Valore * model.CassaDettaglioCorrente.NumeroOspiti;
                if (model.CassaDettaglioCorrente.Quantita.IsNullOrZero() == false)
                    model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Valore * model.CassaDettaglioCorrente.Quantita;
            }
            // A line with a value but no VAT code gets "10", or the hotel's
            // CodiceIvaServiziAlberghieri when that is set, and focus moves to the VAT field.
            if (model.CassaDettaglioCorrente.Valore.IsNullOrZero() == false && string.IsNullOrEmpty(model.CassaDettaglioCorrente.CodiceIva))
            {
                model.CassaDettaglioCorrente.CodiceIva = "10";
                if (string.IsNullOrEmpty(model.DatiGeneraliHotel.CodiceIvaServiziAlberghieri) == false)
                    model.CassaDettaglioCorrente.CodiceIva = model.DatiGeneraliHotel.CodiceIvaServiziAlberghieri;

                cbrCodiceIva.Focus();
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Saving is blocked while the two accounts still differ.
            if (model.DifferenzaConti != 0) return;

            model.AggiornaManipolazione();
        }
        private void cmbReparto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Applies the selected department's price to the current line; returns early if the
            // line, its service or its department is missing.
            if (model.CassaDettaglioCorrente == null || model.CassaDettaglioCorrente.Servizio == null || model.CassaDettaglioCorrente.Reparto == null) return;
            var servizioChiave = model.ListaServizi.FirstOrDefault(x => x.Id == model.CassaDettaglioCorrente.Servizio.Id);
            if (servizioChiave == null) return;

            decimal? valoreReparto;

            switch (servizioChiave.htlTipoServizio)
            {
                case "A":
                    return; //---- Pericolo, disabilita pure se ci sono reparti
                default:
                    // Returns if the department is not among the service's departments or its
                    // price is null or zero, leaving the line unchanged.
                    if (model.CassaDettaglioCorrente.Servizio.Reparti.FirstOrDefault(x => x.IdReparto == model.CassaDettaglioCorrente.Reparto.Id) == null) return;
                    valoreReparto = model.CassaDettaglioCorrente.Servizio.Reparti.First(x => x.IdReparto == model.CassaDettaglioCorrente.Reparto.Id).Prezzo;
                    if (valoreReparto.IsNullOrZero()) return;
                    break;
            }
            // If the line already has a different nonzero unit price, the user is asked before it
            // is replaced; either answer returns here.
            if (model.CassaDettaglioCorrente.ValoreUnitario.IsNullOrZero() == false && model.CassaDettaglioCorrente.ValoreUnitario != valoreReparto && model.CassaDettaglioCorrente.ValoreUnitario != 0)
            {
                if (MessageBox.Show("Cambio il prezzo?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    model.CassaDettaglioCorrente.ValoreUnitario = valoreReparto;
                    //Qui aggiorna prezzo
                    if (model.CassaDettaglioCorrente.Quantita.IsNullOrZero() == false)
                        model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Quantita * model.CassaDettaglioCorrente.ValoreUnitario;
                }
                return;
            }
            // With no earlier price, the department price is applied directly. Example: quantity 4
            // at 25 gives Valore 100.
            model.CassaDettaglioCorrente.ValoreUnitario = valoreReparto;
            if (model.CassaDettaglioCorrente.Quantita.IsNullOrZero() == false)
                model.CassaDettaglioCorrente.Valore = model.CassaDettaglioCorrente.Quantita * model.CassaDettaglioCorrente.ValoreUnitario;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Arrangements come first, then services; this combined list is used below to resolve
            // each line's IdServizi.
            model.ListaServiziManipolazione = new ObservableCollection<Servizi>(model.ListaArrangiamenti.Concat(model.ListaServizi));

            bmpNuovoDettaglio.Source = Varie.CaricaImmagine("Nuovo.ico");
            bmpCancellaDettaglio.Source = Varie.CaricaImmagine("Cancella.ico");
            bmpSalvaDettaglio.Source = Varie.CaricaImmagine("Salva.png");
            bmpSpostaDettaglio.Source = Varie.CaricaImmagine("switch.png");

            model.swAbilitaModifica = true;
            model.swAbilitaDettaglio = false;
            // Edits start on account 1, with editing allowed and the detail panel disabled.
            model.ContoAttivo = 1;

            //---- Carica ListConto1
            model.ListaConto1 = new ObservableCollection<Cassadettaglio>(model.CassaCorrente.ListaDettaglio);
            model.ImportoTaxSogg1 = model.CassaCorrente.TassaSoggiorno;
            // Renumbers Ordine from 1 in list order, replacing stored values; the context menu
            // passes these numbers back to the model.
            short Ordine = 0;
            foreach (var item in model.ListaConto1)
            {
                Ordine++;
                item.Ordine = Ordine;
                if (item.IdServizi != null) item.Servizio = model.ListaServiziManipolazione.FirstOrDefault(x => x.Id == item.IdServizi);
                if (item.IdReparto != null) item.Reparto = model.ListaReparti.FirstOrDefault(x => x.Id == item.IdReparto);
                // The service name is displayed only when the line has no description of bridator own.
                if (item.Servizio != null && string.IsNullOrEmpty(item.Descrizione))
                    item.DescrizioneVisuale = item.Servizio.Descrizione;
                else
                    item.DescrizioneVisuale = item.Descrizione;
            }

            //----  Carica ListConto2
            model.ListaConto2 = new ObservableCollection<Cassadettaglio>();

            // Totals are computed only after both lists are set.
            model.AggiornaTotali();
        }
        private void TextBox_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-clicking a text box switches the active account between 1 and 2.
            if (model.ContoAttivo == 1)
                model.ContoAttivo = 2;
            else
                model.ContoAttivo = 1;
        }

        private void btnSpostaDettaglio_Click(object sender, RoutedEventArgs e)
        {
            // Keeps a reference to the line before CancellaDettaglio removes it from the active
            // account.
            Cassadettaglio dettaglio = model.CassaDettaglioCorrente;

            model.CancellaDettaglio();

            if (model.ContoAttivo == 1)
                model.ContoAttivo = 2;
            else
                model.ContoAttivo = 1;

            // Switches to the other account and calls NuovoDettaglio there to get the next Ordine,
            // which is given to the moved line.
            model.NuovoDettaglio();
            dettaglio.Ordine = model.CassaDettaglioCorrente.Ordine;
            model.CassaDettaglioCorrente = dettaglio;

            // The moved line is added to the target account's list.
            if (model.ContoAttivo == 1)
                model.ListaConto1.Add(model.CassaDettaglioCorrente);
            else
                model.ListaConto2.Add(model.CassaDettaglioCorrente);

            // Switches back so the user stays on the account they started from.
            if (model.ContoAttivo == 1)
                model.ContoAttivo = 2;
            else
                model.ContoAttivo = 1;

            model.AggiornaTotali();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            // Replaces only the active account's list with a new empty collection.
            if (model.ContoAttivo == 1)
                model.ListaConto1 = new ObservableCollection<Cassadettaglio>();
            else
                model.ListaConto2 = new ObservableCollection<Cassadettaglio>();

            model.AggiornaTotali();
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // Totals are refreshed whenever a bound text box loses focus.
            model.AggiornaTotali();
        }
    }
}
