/*
 * Drives the warehouse-movement editing page: an article lookup dialog filtered by producer, row
 * lookup and row renumbering, the FIFO unit price, the exit sequence that saves the movement and
 * then runs accounting, payment-item and commission postings, and the tab panel that is shown or
 * hidden for the current document. The methods share state on the view model: ItemCorrente (the
 * movement with its rows), DocumentoMagazzinoCorrente and CausaleCorrente (which decide what is
 * posted and which tabs appear), and NumeroTabControl (the tab last selected). RichiamoTabPanel
 * skips a request for the tab already held in NumeroTabControl, so DisegnaPannello and
 * DisabilitaPannello set that field before they select a tab.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Threading;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.Model;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        #region DATA AREA
        #endregion

        #region EVENTHANDLER
        #endregion

        #region METODI

        /// <summary>
        /// Loads the articles for the current customer or supplier and opens the lookup dialog.
        /// Nothing is shown when the list is null or empty.
        /// </summary>
        private void RicercaArticoli()
        {
            // IdClifor must have a value here, because reading .Value on an empty nullable throws.
            ListaArticoliMovimenti = provider.LeggiArticoli(ItemCorrente.IdClifor.Value);
            if (ListaArticoliMovimenti == null || ListaArticoliMovimenti.Count() == 0)
                return;
            // The producer list starts with one Tabelle whose Descrizione is never set, and the
            // producers found in the articles are added after it.
            ListaProduttoreCliente = new ObservableCollection<Tabelle>();   
            // The visible article list starts empty here. RicercaArticoloCliente fills it from the
            // full list.
            ElencoArticoliMovimenti = new ObservableCollection<ElencoArticoli>();
            Tabelle prod = new Tabelle();
            ListaProduttoreCliente.Add(prod);
            foreach (ElencoArticoli item in ListaArticoliMovimenti)
            {
                // Producers are matched by Descrizione, so each appears once: articles with
                // producers A, B, A add just A and B.
                if (ListaProduttoreCliente.FirstOrDefault(x=>x.Descrizione == item.Produttore) == null)
                {
                    prod = new Tabelle();
                    prod.Descrizione = item.Produttore;
                    ListaProduttoreCliente.Add(prod);
                }
            }

            // The list is rebuilt in Descrizione order, which replaces the collection instance
            // rather than sorting it in place.
            ListaProduttoreCliente = new ObservableCollection<Tabelle>(ListaProduttoreCliente.OrderBy(x=>x.Descrizione));

            // Clears the producer filter so the dialog opens with no producer chosen.
            ProduttoreCliente = string.Empty;

            WPFMovimentiMagazzinoElencoArticoli wndNew = new WPFMovimentiMagazzinoElencoArticoli(this);
            // ShowDialog blocks until the dialog is closed. The dialog gets this view model, so it
            // works on the lists built above.
            wndNew.ShowDialog();
        }

        /// <summary>
        /// Rebuilds the visible article list from ListaArticoliMovimenti. A null or empty
        /// ProduttoreCliente keeps every article, and any other value keeps only articles whose
        /// Produttore is exactly equal to it. ListaArticoliMovimenti must already be loaded,
        /// because the collection constructor does not accept null.
        /// </summary>
        internal void RicercaArticoloCliente()
        {
            if (string.IsNullOrEmpty(ProduttoreCliente))
                ElencoArticoliMovimenti = new ObservableCollection<ElencoArticoli>(ListaArticoliMovimenti);
            else
                ElencoArticoliMovimenti = new ObservableCollection<ElencoArticoli>(ListaArticoliMovimenti.Where(x=>x.Produttore == ProduttoreCliente));
        }
        public void RicercaRigo()
        {
            // The entered number is cast to int, which drops any fractional part. .Value is read
            // without a null check.
            int numerorigo = (int)VarieMagazzino.InputDecimali("Impostare il rigo da richiamare ",0, 6,0).Value;
            Movimentimagazzinoarticoli mag = LeggiRigo(numerorigo) ;
            // Opens the row only when LeggiRigo finds one for that number.
            if (mag != null)
                RigoNuovo(numerorigo);
        }
        private void CalcoloFifo()
        {
            // The working year is the one after the last closing: a last closing year of N gives
            // N+1.
            EsercizioCorrente = DGMagazzino.AnnoUltimaChiusura.Value + 1;
            // Stores the FIFO unit cost on the current row, computed from the stock figures in
            // Giacenza for this article, depot and section.
            ItemArticoloCorrente.PrezzoUnitarioImputato = Prezzi.CalcoloFiFo(EsercizioCorrente, Giacenza.Esistenza,ItemArticoloCorrente.IdArticolo.Value, ItemArticoloCorrente.IdDeposito.Value, Giacenza.InizialeMedia, Giacenza.CarichiMedia, Giacenza.CostoUltimo, Giacenza.CarichiInterniMedia, (int)ItemCorrente.Sezionale, DGMagazzino);
        }

        /// <summary>
        /// Moves the current row to a new number and shifts the rows in between by one, saving each
        /// changed row with AggiornaRigo. Example with rows 1-5: moving row 4 to 2 makes rows 2 and
        /// 3 into 3 and 4, and moving row 2 to 5 makes rows 3, 4 and 5 into 2, 3 and 4.
        /// </summary>
        public void SpostaRigo()
        {
            // A row that has no Id yet cannot be moved.
            if (ItemArticoloCorrente == null || ItemArticoloCorrente.Id == 0)
                return;
            InputBox wndInput = new InputBox("Numero rigo ",  TipoTexbox.Intero, 4);
            wndInput.ShowDialog();
            // Cancelling the input box or leaving it empty ends the move with no change.
            if (wndInput.DialogResult == false || wndInput.Valore == null)
                return;
            
            int nuovorigo = wndInput.ValoreIntero;
            if (nuovorigo == ItemArticoloCorrente.Rigo)
            {
                MessageBox.Show("Impostare numero rigo diverso ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (MessageBox.Show("Confermi lo spostamento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No)
                == MessageBoxResult.No)
               return;
            // Rows with Id 0 are dropped from the list before renumbering, so only saved rows are
            // shifted and shown afterwards.
            ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ItemCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0));
            // Shifting happens only when another row already has the target number. Otherwise only
            // the current row is renumbered.
            if (ItemCorrente.ListaMovimentiArticoli.FirstOrDefault(x => x.Rigo == nuovorigo )!= null)
            {
                if (nuovorigo < ItemArticoloCorrente.Rigo )
                {
                    // Moving up: rows from the target up to the old number move down by one place
                    // (+1), from the highest number to the lowest.
                    foreach (Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli.Where(x=>x.Rigo >= nuovorigo && x.Rigo < ItemArticoloCorrente.Rigo && x.Id != ItemArticoloCorrente.Id ).OrderByDescending(x => x.Rigo))
                    {
                        item.Rigo += 1;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaRigo(item);
                    }
                }
                else
                { 
                    // Moving down: rows after the old number up to the target move up by one place
                    // (-1), from the lowest number to the highest.
                    foreach (Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo > ItemArticoloCorrente.Rigo && x.Rigo <= nuovorigo && x.Id != ItemArticoloCorrente.Id).OrderBy(x => x.Rigo))
                    {
                        item.Rigo -= 1;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaRigo(item);
                    }

                }
            }
                // The moved row gets its new number last, after the other rows have been shifted.
                ItemArticoloCorrente.Rigo = nuovorigo;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaRigo(ItemArticoloCorrente);
            // The list is rebuilt in Rigo order and its default view is refreshed, so the grid
            // shows the new order.
            ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ItemCorrente.ListaMovimentiArticoli.OrderBy(x => x.Rigo));

            ICollectionView view = CollectionViewSource.GetDefaultView(ItemCorrente.ListaMovimentiArticoli);
            view.Refresh();

        }
        /// <summary>
        /// Runs the exit checks in order, saves the movement, runs the postings, and then either
        /// opens a new document of the same type or closes the page. Each confirmation answered No
        /// returns early and keeps the page open, before anything is saved.
        /// </summary>
        public void EsciPageGestione()
        {
            ctrTotaliArticoli();

            // When the numbering check fails, the user can still continue after seeing
            // ItemCorrente.MessaggioErrore.
            if (ControlloNumerazione() == false)
            {
                if (MessageBox.Show(ItemCorrente.MessaggioErrore + " Confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }

            // Warns when this document type expects printing, the movement still has no number,
            // and it is not suspended.
            if (DocumentoMagazzinoCorrente != null && DocumentoMagazzinoCorrente.swControlloStampaEffettuata==true && string.IsNullOrEmpty(ItemCorrente.NumeroDocumento) && ItemCorrente.swSospeso != true)
            {
                if (MessageBox.Show("Il documento dovrebbe essere stampato! Confermi l'uscita senza stampare?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
         

            // A suspended movement that already has a number stops being suspended here, so the
            // postings below treat it as final.
            if (ItemCorrente.swSospeso==true && !string.IsNullOrEmpty(ItemCorrente.NumeroDocumento))
                ItemCorrente.swSospeso = false;
            // Saves only a movement that already has an Id and at least one row. A failed save
            // stops the exit.
            if (ItemCorrente != null && ItemCorrente.Id != 0 && ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                if (SalvaMovimento() == false)
                    return;
            }
            if (DocumentoMagazzinoCorrente != null)
            {
                
                // Payment items are computed for causals of type "C" that have a payment code, and
                // not for suspended movements.
                if (CausaleCorrente.GestionePartite == "C" && string.IsNullOrEmpty(ItemCorrente.CodicePagamento) == false && ItemCorrente.swSospeso == false)
                    clcPartite(true);
                // Commissions are computed only for customer documents ("C") with commission
                // calculation enabled and an agent set.
                if (ItemCorrente.IdAgente.IsNullOrZero() == false && DocumentoMagazzinoCorrente.TipoRichiesta == "C" && DocumentoMagazzinoCorrente.swCalcoloProvvigioni == true && ItemCorrente.swSospeso == false)
                    ListaProvvigioni = Provvigioni.clcProvvigioni(ItemCorrente, ListaAgenti, ItemCorrente.IdAgente, false);


                // Module 2 must be active at the document date. swSospeso being null or false both
                // count as not suspended here.
                if (Varie.controlloattivazionemodulo(2, ItemCorrente.DataDocumento) == true && (ItemCorrente.swSospeso == default ||  ItemCorrente.swSospeso == false))
                {
                    // Documents flagged for takings posting use RegistraPNCorrispettivi. All
                    // others use RegistraPN.
                    if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == true)
                        RegistraPNCorrispettivi(1);
                    else
                        RegistraPN();
                }
                   
                if (CausaleCorrente.GestionePartite == "D" && ItemCorrente.swSospeso == false)
                    AggiornaNotacredito();

                // The accounting entry is deleted unless all of these hold: a registration causal,
                // a current causal, a section other than 99, a request type containing C, F or S,
                // and a document number. It is also deleted whenever the movement is suspended.
                if ((DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento.IsNullOrZero() == false && CausaleCorrente != null && ItemCorrente.Sezionale != 99 &&
                    Regex.IsMatch(DocumentoMagazzinoCorrente.TipoRichiesta, "[CFS]") && string.IsNullOrEmpty(ItemCorrente.NumeroDocumento) == false) == false || ItemCorrente.swSospeso == true)
                    CancellaPN();

                // With no agent, any stored commissions for this movement are deleted.
                if ((ItemCorrente.IdAgente.IsNullOrZero() == true))
                    provider.CancellaProvvigioni(ItemCorrente.Id);
                


            }

            // A newly created movement of a repeating document type that was saved leads to a
            // fresh movement with the same document, and focus moves to the document box. The page
            // stays open.
            if (DocumentoMagazzinoCorrente != null && DocumentoMagazzinoCorrente.swDocumentoRipetitivo == true && swNuovoMovimento == true && ItemCorrente.Id != 0)
            {
                IdDocumentoCollegato = DocumentoMagazzinoCorrente.Id;
                DisabilitaPannello(); 
                Aggiungi();
                UCMM.cboDocmag.Focus();
            }
            else
                ChiudiPageGestione();

        }

        /// <summary>
        /// Leaves the page and releases the Movmag lock on this movement before anything is
        /// reloaded. When the page was opened from inside this module, the list is reloaded as
        /// follows: true calls LeggiMovimenti, false calls LeggiMovimentiArticolo, and null calls
        /// LeggiMovimentiArticoloOI. When it was opened from outside, the whole MovimentiMagazzino
        /// page is closed instead.
        /// </summary>
        private  void ChiudiPageGestione()
        {
            InfoPage.EsciPage(ListaUC);
            Lock.UnLockTable("Movmag", ItemCorrente.Id);
            swUnitaMisura = false;
            if (swRichiamoEsterno == false)
            {
                if (swArticoloMovimento == true)
                { LeggiMovimenti(); return; }
                else
                {
                    if (swArticoloMovimento.HasValue)
                    { LeggiMovimentiArticolo(); return; }
                    else
                    { LeggiMovimentiArticoloOI(); return; }
    
                }
            }
            InfoGlobali.ChiudiPagina("MovimentiMagazzino");
        }

        public void  VediPageGestione()
        {
            // Shows the editing page, hides every tab, and then shows the tab panel for the
            // document type.
            InfoPage.VediPage<UCMovimentiMagazzinoGestione>(ListaUC, this);
            DisabilitaPannello();
            // swPannello goes to false first, so the assignment to true is always a change from
            // false.
            swPannello = false;            
            swPannello = true;
            VediUCTipoDocumento();
            swMatricole = true;
        }

        /// <summary>
        /// Shows only the tabs that apply to this document: hidden tabs are also given zero width,
        /// and each shown tab gets bridator width back.
        /// </summary>
        private  void CreaPannello()
        {
            // Articles, Totals and Footer are shown every time the panel is built.
            UCMM.tabArticoli.Visibility = Visibility.Visible;
            UCMM.tabTotali.Visibility = Visibility.Visible;
            UCMM.tabPiede.Visibility = Visibility.Visible;
            UCMM.tabArticoli.Width = 80;
            UCMM.tabTotali.Width = 80;
            UCMM.tabPiede.Width = 80;
            // Each optional tab is hidden and given zero width first, so tabs from a previous
            // document do not stay visible. tabRicavo is not reset here; DisabilitaPannello hides
            // it.
            UCMM.tabAltriDati.Visibility = Visibility.Collapsed;
            UCMM.tabCertificazione.Visibility = Visibility.Collapsed;
            UCMM.tabAccise.Visibility = Visibility.Collapsed;
            UCMM.tabScadenze.Visibility = Visibility.Collapsed;            
            UCMM.tabProvvigioni.Visibility = Visibility.Collapsed;
            UCMM.tabPartite.Visibility = Visibility.Collapsed;
            UCMM.tabFE.Visibility = Visibility.Collapsed;
            UCMM.btnApp.Visibility = Visibility.Collapsed;

            UCMM.tabAltriDati.Width = 0;
            UCMM.tabCertificazione.Width = 0;
            UCMM.tabAccise.Width = 0;
            UCMM.tabScadenze.Width = 0;
            UCMM.tabProvvigioni.Width = 0;
            UCMM.tabPartite.Width = 0;
            UCMM.tabFE.Width = 0;

            if (DocumentoMagazzinoCorrente != null)
            {
                UCMM.tabAltriDati.Visibility = Visibility.Visible;
                UCMM.tabAltriDati.Width = 80;
            }
            
            // The excise tab depends on module 73 being active today. The e-invoice tab depends on
            // module 57.
            if (Varie.controlloattivazionemodulo(73,DateTime.Today) == true)
            {
                UCMM.tabAccise.Visibility = Visibility.Visible;
                UCMM.tabAccise.Width = 80;
            }
            if (CausaleCorrente != null && CausaleCorrente.GestionePartite == "C" && string.IsNullOrEmpty(ItemCorrente.CodicePagamento) == false)
            {                
                UCMM.tabScadenze.Visibility = Visibility.Visible;
                UCMM.tabScadenze.Width = 80;
            }
            
            // DocumentoMagazzinoCorrente is read here without the null check used above.
            if (ItemCorrente.IdAgente.IsNullOrZero() == false && DocumentoMagazzinoCorrente.TipoRichiesta == "C" && DocumentoMagazzinoCorrente.swCalcoloProvvigioni == true)
            {
                UCMM.tabProvvigioni.Visibility = Visibility.Visible;
                UCMM.tabProvvigioni.Width = 80;
            }
            
            if (CausaleCorrente != null && CausaleCorrente.GestionePartite == "D")
            {
                UCMM.tabPartite.Visibility = Visibility.Visible;
                UCMM.tabPartite.Width = 80;
            }

            if(Varie.controlloattivazionemodulo(57,DateTime.Today)==true)
            {
                UCMM.tabFE.Visibility = Visibility.Visible;
                UCMM.tabFE.Width = 80;
            }

            // The orders button is hidden for IMP and ORD documents and when there is no customer
            // or supplier. Otherwise its caption depends on the request type, and it changes only
            // when the matching quantity setting is not null.
            if (DocumentoMagazzinoCorrente.TipoDocumento == "IMP" || DocumentoMagazzinoCorrente.TipoDocumento == "ORD" || (CliforCorrente == null || CliforCorrente.Id == 0))
                UCMM.btnOrdini.Visibility = Visibility.Collapsed;
            else
            {
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "C" && DocumentoMagazzinoCorrente.ImpegniClientiQuantita != null)
                    UCMM.btnOrdini.Content = "_Impegni";
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "F" && DocumentoMagazzinoCorrente.OrdiniFornitoreQuantita != null)
                    UCMM.btnOrdini.Content = "_Ordini";
            }

            if(DocumentoMagazzinoCorrente.TipoRichiesta == "C")
            {
                UCMM.tabRicavo.Visibility = Visibility.Visible;
                UCMM.tabRicavo.Width = 80;
            }

            // Certification is shown for customer or supplier documents, meaning any request type
            // that contains C or F, and gets width 85.
            if (Regex.IsMatch(DocumentoMagazzinoCorrente.TipoRichiesta, "[CF]"))
            {
                UCMM.tabCertificazione.Visibility = Visibility.Visible;
                UCMM.tabCertificazione.Width = 85;
            }
            if (Varie.controlloattivazionemodulo(106, DateTime.Today) == true)
                UCMM.btnApp.Visibility = Visibility.Visible;
        }
        private void DisegnaPannello()
        {
            // Setting the current tab to Vuoto first means a later selection of any real tab is
            // not skipped as already current.
            NumeroTabControl = TipoPannello.Vuoto;
            CreaPannello();
            
        }

        /// <summary>
        /// Hides every tab, including the ones CreaPannello always shows, and gives each zero
        /// width.
        /// </summary>
        internal void DisabilitaPannello()
        {
             // Setting the current tab to Articoli first keeps the RichiamoTabPanel(Vuoto) call
             // below from being skipped by its equality guard when Vuoto was already current.
             NumeroTabControl = TipoPannello.Articoli;
            UCMM.tabArticoli.Visibility = Visibility.Collapsed;
            UCMM.tabAltriDati.Visibility = Visibility.Collapsed;
            UCMM.tabTotali.Visibility = Visibility.Collapsed;
            UCMM.tabCertificazione.Visibility = Visibility.Collapsed;
            UCMM.tabPiede.Visibility = Visibility.Collapsed;
            UCMM.tabAccise.Visibility = Visibility.Collapsed;
            UCMM.tabScadenze.Visibility = Visibility.Collapsed;
            UCMM.tabProvvigioni.Visibility = Visibility.Collapsed;
            UCMM.tabPartite.Visibility = Visibility.Collapsed;
            UCMM.tabFE.Visibility = Visibility.Collapsed;
            UCMM.tabRicavo.Visibility = Visibility.Collapsed;

            UCMM.tabArticoli.Width = 0;
            UCMM.tabAltriDati.Width = 0;
            UCMM.tabTotali.Width = 0;
            UCMM.tabCertificazione.Width = 0;
            UCMM.tabPiede.Width = 0;
            UCMM.tabAccise.Width = 0;
            UCMM.tabScadenze.Width = 0;
            UCMM.tabProvvigioni.Width = 0;
            UCMM.tabPartite.Width = 0;
            UCMM.tabFE.Width = 0;
            UCMM.tabRicavo.Width = 0;
            RichiamoTabPanel(TipoPannello.Vuoto);
            
        }

        /// <summary>
        /// Maps a tab index to bridator panel. -1 (no selection) and the tab already shown are ignored,
        /// so panel setup does not run twice.
        /// </summary>
        internal void GestionePannello(int pannelloselezionato)
        {

            // Enum.ToObject does not check the value, so a number with no matching member reaches
            // the switch and matches no case.
            TipoPannello tabselezionato = (TipoPannello)Enum.ToObject(typeof(TipoPannello), pannelloselezionato);

            if (tabselezionato == NumeroTabControl || pannelloselezionato == -1)
                return;

            switch (tabselezionato)
            {
                case TipoPannello.Articoli:
                    PannelloArticoli();
                    break;
                case TipoPannello.AltriDati:
                    PannelloAltriDati();
                    break;
                case TipoPannello.Totali:
                    PannelloTotali();
                    break;
                case TipoPannello.Certificazione:                    
                    PannelloCertificazione();
                    break;
                case TipoPannello.Piede:
                    PannelloPiede();
                    break;
                case TipoPannello.Accise:
                    PannelloAccise();
                    break;
                case TipoPannello.Scadenze:
                    PannelloScadenze();
                    break;
                case TipoPannello.Provvigioni:
                    PannelloProvvigioni();
                    break;
                case TipoPannello.Partite:
                    PannelloPartite();
                    break;
                case TipoPannello.FE:
                    PannelloFE();
                    break;
                case TipoPannello.Ricavo:
                    PannelloRicavo();
                    break;
            }

        }
        /// <summary>
        /// Selects the TabItem at the position equal to the enum's integer value, so the enum order
        /// must match the tab order in PannelloMM. An index past the last tab makes ElementAt
        /// throw.
        /// </summary>
        internal void RichiamoTabPanel(TipoPannello pannello)
        {
            if (pannello == NumeroTabControl)
                return;
            int numero = (int)pannello;
            IEnumerable<TabItem> items = ((TabControl)UCMM.PannelloMM).Items.Cast<TabItem>().Select(t => (TabItem)t);

            ((TabControl)UCMM.PannelloMM).SelectedItem = items.ElementAt(numero);
            // The current tab and its index are updated only after the selection has been made.
            NumeroTabControl = pannello;
            NumeroPannello = numero;

        }

        private  void PannelloArticoli()
        {
            // An unsaved movement header is saved first so its rows have an Id to attach to. The
            // result of the save is not checked.
            if (ItemCorrente.Id == 0)
                SalvaMovimento();
            
            RichiamoTabPanel(TipoPannello.Articoli);
            GridView gview = (GridView)((ListView)UCMM.lstArticoli).View;
            GridViewColumn column = new GridViewColumn();

            // The Esistenza column must exist in the grid, because its width is set without a null
            // check.
            column = gview.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Esistenza");
            column.Width = 0;
            if (DocumentoMagazzinoCorrente.swInputCodiceBarre == true)
                swBarcode = true;

            btnBarcodeArticolo(false);

            swRicercaArticoli = false;
            swRitornoArticoli = Visibility.Collapsed;
            TotaleQuantita = 0;
            if (ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                // The filter is set only when rows exist. With no rows, ListaArticoliView is left
                // unchanged.
                ListaArticoliView = CollectionViewSource.GetDefaultView(ItemCorrente.ListaMovimentiArticoli);
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
            }
            ((TextBlock)UCMM.txtListino).Text = string.Empty;

            // Rows of a movement linked to a deferred invoice are locked unless the global setting
            // allows editing posted documents.
            if (ItemCorrente.IdFatturaDifferita.IsNullOrZero() == false && InfoGlobali.swMagModificaDocContabilizzato != true)
            {                
                ((Grid)UCMM.grdArticoli).IsEnabled = false;
                ((ComboBox)UCMM.cmbTipoRigo).IsEnabled = false;
            }
            else
            {
                // For a customer document with no rows yet, not already marked to invoice and not
                // of type AF, CtrArticoliDaFatturare checks for articles still to be invoiced.
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "C" && (ItemCorrente.ListaMovimentiArticoli == null || ItemCorrente.ListaMovimentiArticoli.Count() == 0) && swDafatturare == false && DocumentoMagazzinoCorrente.TipoDocumento != "AF")
                    CtrArticoliDaFatturare();

                int numerorigo = 1;

                // The starting row is the Rigo of the first row in list order, or 1 when there are
                // none: rows 3 and 5 give 3.
                if (ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Count() > 0 ) 
                    numerorigo = ItemCorrente.ListaMovimentiArticoli.First().Rigo;

                // Starts a new article when there are rows to invoice or the document's
                // FocusModifica is "N". Otherwise it opens the starting row.
                if (swDafatturare || DocumentoMagazzinoCorrente.FocusModifica == "N")
                    NuovoArticolo();
                else
                    RigoNuovo(numerorigo);
            }

        }
        /// <summary>
        /// Like PannelloArticoli, an unsaved header is saved before the tab is changed, and the
        /// cursor is placed in the IBAN field.
        /// </summary>
        private  void PannelloAltriDati()
        {
            if (ItemCorrente.Id == 0)
                SalvaMovimento();
            RichiamoTabPanel(TipoPannello.AltriDati);
            UCMM.txtIban.Focus();
        }

        private  void PannelloTotali()
        {
            if (ItemCorrente.Id == 0)
                SalvaMovimento();
            RichiamoTabPanel(TipoPannello.Totali);
        }


        #endregion
    }
}
