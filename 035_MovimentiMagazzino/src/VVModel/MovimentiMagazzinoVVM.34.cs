/*
 * Drives the tabbed panels of a stock movement: certification, footer, excise, due dates,
 * commissions, open items, e-invoice data and revenue. It also settles customer and supplier items
 * against a total, writes those items back, and builds the context menus for the article-line
 * fields. Each panel method saves the movement when its Id is 0, switches the tab through
 * RichiamoTabPanel and then loads that panel's data. ListaScadenze is shared state:
 * RichiamoPartiteNotaCredito fills it, SaldoTotaleIncPag puts amounts into it,
 * CalcoloTotaliScadenze summarises it and AggiornaNotacredito writes it back. The popup builders
 * clear and refill the same ContextMenu instances each time, so a menu reflects the current line
 * and article when it is built.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.GestioneTabelle;
using static Libreria.PartiteAperte;
using LibreriaModelStampe;
using LibreriaMagazzino.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LibreriaContabilita;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;

namespace MovimentiMagazzino.VVModel
    {
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
        {
        /// <summary> Carica Richiamo pannello certificazione </summary> 
        private void PannelloCertificazione()
            {
            // An unsaved movement (Id 0) is saved before the certification is read and the tab is
            // shown; every panel method below opens with the same guard.
            if (ItemCorrente.Id == 0) SalvaMovimento();
            LeggiCertificazione();
            RichiamoTabPanel(TipoPannello.Certificazione);
            }

        /// <summary> Carica Richiamo pannello piede </summary> 
        private void PannelloPiede()
            {
            if (ItemCorrente.Id == 0) SalvaMovimento();
            RichiamoTabPanel(TipoPannello.Piede);
            // In the footer the tab is switched first, and the net to pay is recalculated on
            // ItemCorrente before LoadPiede, so the footer is loaded from the recalculated
            // movement.
            LeggiCertificazione();
            LibreriaMagazzino.MovimentiMagazzino.CalcoloNettoPagare(ItemCorrente);
            LoadPiede();
            // Once the footer is loaded, focus goes to the transport combo.
            UCMM.cmbTrasporto.Focus();
            }

        /// <summary> Carica Richiamo pannello accise </summary> 
        private void PannelloAccise()
            {
            if (ItemCorrente.Id == 0) SalvaMovimento();
            RichiamoTabPanel(TipoPannello.Accise);
            CaricaAccise();
            // The label text follows the document's excise type; the three listed codes only
            // change the text and do not touch IsEnabled or Visibility, while any other value,
            // null included, disables and hides both the label and its text box.
            switch (DocumentoMagazzinoCorrente.AcciseTipoDocumento)
                {
                case "DSN": UCMM.lblAcciseDoc.Content = "Numero DSC/DAS"; break;
                case "XAB": UCMM.lblAcciseDoc.Content = "Numero DSC"; break;
                case "X-F": UCMM.lblAcciseDoc.Content = "Numero X-E/DSC/DAS"; break;
                default:
                    UCMM.lblAcciseDoc.IsEnabled = false;
                    UCMM.lblAcciseDoc.Visibility = Visibility.Hidden;
                    UCMM.txtAcciseDoc.IsEnabled = false;
                    UCMM.txtAcciseDoc.Visibility = Visibility.Hidden;
                    break;
                }
            }

        /// <summary> Carica Richiamo pannello scadenze </summary> 
        private void PannelloScadenze()
            {
            if (ItemCorrente.Id == 0) SalvaMovimento();
            RichiamoTabPanel(TipoPannello.Scadenze);
            clcPartite(true);
            }

        /// <summary> Carica Richiamo pannello provvigioni </summary> 
        private void PannelloProvvigioni()
            {
            if (ItemCorrente.Id == 0) SalvaMovimento();
            RichiamoTabPanel(TipoPannello.Provvigioni);
            // Commissions are recomputed on every opening from the current movement, the agent
            // list and the movement's agent, and the result replaces ListaProvvigioni.
            ListaProvvigioni = LibreriaMagazzino.Provvigioni.clcProvvigioni(ItemCorrente, ListaAgenti, ItemCorrente.IdAgente, false);
            }

        /// <summary> Carica Richiamo pannello partite </summary> 
        private void PannelloPartite()
            {
            if (ItemCorrente.Id == 0) SalvaMovimento();
            RichiamoTabPanel(TipoPannello.Partite);
            RichiamoPartiteNotaCredito();
            }

        /// <summary> Carica Richiamo pannello FE </summary> 
        private void PannelloFE()
            {
            if (ItemCorrente.Id == 0) SalvaMovimento();
            RichiamoTabPanel(TipoPannello.FE);
            // DatiFe is replaced on every opening, either by a fresh object in the branch below or
            // by the provider's record, so nothing from a previous movement carries over.
            DatiFe = new Datife();
            // When there is no e-invoice data yet, a new record is created, bridator id is stored on
            // the movement and the movement is updated right away.
            if (ItemCorrente.IdDatiFe.IsNullOrZero())
                {
                // Only a true swArt73 is copied; false or null leaves the new object's own value.
                if (DocumentoMagazzinoCorrente.swArt73 == true) DatiFe.swArt73 = DocumentoMagazzinoCorrente.swArt73;
                AggiornaDatiFe();
                DatiFe.ListaDocumenti = new ObservableCollection<Datifedocumenti>();
                // The id is read after AggiornaDatiFe, so it is the value that call leaves on
                // DatiFe; the movement is then updated so it points to that record.
                ItemCorrente.IdDatiFe = DatiFe.Id;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                }
            else
                {
                DatiFe = provider.GetDatiFe(ItemCorrente.IdDatiFe.Value);
                }
            
            // The selected document is cleared on each opening so no selection from earlier data
            // survives.
            DatiFeDoc = null;

            // A counterparty with swRichiestaInformazioniPA true (null counts as false) gets every
            // section; any other gets only the sections coded "FC" and "BO".
            if (CliforCorrente.swRichiestaInformazioniPA == true) ElencoSezioniFE = new ObservableCollection<Tabelle>(ListaSezioniFE);
            else ElencoSezioniFE = new ObservableCollection<Tabelle>(ListaSezioniFE.Where(x => x.Codice == "FC" || x.Codice == "BO"));
            
            swSezioneFE = false; 
            // The combo is bound directly to the newly built collection, replacing its previous
            // source.
            UCMM.cmbSezione.ItemsSource = ElencoSezioniFE;
            }

        /// <summary> Carica Richiamo pannello ricavi </summary> 
        private void PannelloRicavo()
            {
            if (ItemCorrente.Id == 0) SalvaMovimento();
            // Opening the revenue panel always resets bridator options and totals.
            StampaswImportIvati = false;
            StampaTipoCalcolo = "M";
            ListaRicavi = new ObservableCollection<TotaliRicavo>();
            TotaliRicavi = new TotaliRicavo();
            RichiamoTabPanel(TipoPannello.Ricavo);
            }
        /// <summary>
        /// Carica Le partite nei pannelli della nota credito 
        /// </summary> 
        private void RichiamoPartiteNotaCredito()
            {
            // Open items are loaded only for causals that manage items with "D". Otherwise the
            // list keeps bridator previous content.
            if (CausaleCorrente != null && CausaleCorrente.GestionePartite == "D")  
                {
                int Idprimanota = 0;
                // When there is no accounting entry, 0 is passed as bridator id.
                if (!ItemCorrente.IdPrimaNota.IsNullOrZero()) Idprimanota = ItemCorrente.IdPrimaNota.Value;
                // Items are read for the current activity and counterparty, passing "C" and the
                // entry id worked out above.
                var ris = Libreria.PartiteAperte.LeggiScadenze(IdAttivita, CliforCorrente.Id , "C", Idprimanota);
                // A new collection replaces the old one, so items from an earlier read are not
                // kept.
                ListaScadenze = new ObservableCollection<Libreria.PartiteAperte.Scadenze>(); 
                foreach (Libreria.PartiteAperte.Scadenze item in ris)
                    {
                    ListaScadenze.Add(item);
                    }
                CalcoloTotaliScadenze();
                }
            }
            /// <summary>
            /// Ricalcolo le scadenze
            /// </summary>
        public void CalcoloTotaliScadenze()      
            {
            TotaliScadenze = new TotaliScadenze();
            // Customer ("C") and supplier ("F") amounts and discounts are summed separately; a
            // line with any other TipoClifor is in neither sum.
            TotaliScadenze.ClienteImporto = ListaScadenze.Where(x => x.TipoClifor == "C").Select(s => s.Importo).Sum();
            TotaliScadenze.ClienteAbbuono = ListaScadenze.Where(x => x.TipoClifor == "C").Select(s => s.Abbuono).Sum();
            TotaliScadenze.FornitoreImporto = ListaScadenze.Where(x => x.TipoClifor == "F").Select(s => s.Importo).Sum();
            TotaliScadenze.FornitoreAbbuono = ListaScadenze.Where(x => x.TipoClifor == "F").Select(s => s.Abbuono).Sum();

            TotaliScadenze.Residuo = 0;
            // Customer residuals are subtracted and every other line's residual is added, so a
            // customer residual of 100 and a supplier residual of 30 give -70.
            foreach (var item in ListaScadenze)
                {
                if (item.TipoClifor == "C") TotaliScadenze.Residuo -= item.Residuo;
                else TotaliScadenze.Residuo += item.Residuo;
                }
            TotaliScadenze.Residuo -= TotaliScadenze.Saldo;
            // Recalculating also clears the collection or payment being edited and resets bridator
            // flag.
            IncPagCorrente = new Scadenze();
            swScadenza = false;
            }

        /// <summary>
        /// Cliccando su saldo pareggia gli importi
        /// </summary>
        internal void SaldoTotaleIncPag()
            {
            // With no supplier lines a positive total turns negative, for example 100 becomes
            // -100, so the customer loop, which adds what each line takes, counts it back toward
            // zero.
            if (ListaScadenze.Where(x => x.TipoClifor == "F").Count() == 0 && ImportoTotale > decimal.Zero) ImportoTotale *= -1;
            decimal totimporto = ImportoTotale;

            foreach (var item in ListaScadenze.Where(x => x.TipoClifor == "C"))
                {
                // Only lines with neither amount nor discount receive a share, so lines already
                // filled in are left alone, and allocation stops once nothing is left to place.
                if ((item.Importo == decimal.Zero && item.Abbuono == decimal.Zero) && totimporto != decimal.Zero)
                    {
                    // A line takes the smaller of bridator residual and what is still unallocated. For
                    // example, with -100 to allocate and residuals of 60 and 70, the first line
                    // takes 60 (leaving -40) and the second takes 40 (leaving 0).
                    if (item.Residuo >= Math.Abs(totimporto)) item.Importo = Math.Abs(totimporto);
                    else item.Importo = item.Residuo;
                    totimporto += item.Importo;

                    }
                }
            // Supplier lines take the amount with bridator own sign and subtract what they take, in the
            // opposite direction to the customer loop.
            foreach (var item in ListaScadenze.Where(x => x.TipoClifor == "F"))
                {
                if ((item.Importo == decimal.Zero && item.Abbuono == decimal.Zero) && totimporto != decimal.Zero)
                    {
                    // For example, with 50 to allocate and residuals of 30 and 40, the first line
                    // takes 30 (leaving 20) and the second takes 20 (leaving 0).
                    if (item.Residuo >= totimporto) item.Importo = totimporto;
                    else item.Importo = item.Residuo;
                    totimporto -= item.Importo;
                    }
                }
            // Totals are recomputed after allocation, which also resets IncPagCorrente and
            // swScadenza.
            CalcoloTotaliScadenze();
            // Any amount the open lines could not absorb is shown in the message; ImportoTotale is
            // cleared in either case.
            if (totimporto != decimal.Zero)
                MessageBox.Show("Sospesi incapienti (" + totimporto.ToString() + ")!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            ImportoTotale = decimal.Zero;
            }

        /// <summary>
        /// Aggiorna le scadenze di una nota di credito manuale
        /// </summary>
        internal void AggiornaNotacredito()
            {
            // These defaults, id 0 and an empty description, are what is written when the movement
            // has no accounting entry.
            int idprimanotaconti = 0;
            string descrizionerigo = string.Empty;
            if (!ItemCorrente.IdPrimaNota.IsNullOrZero())
                {
                PNCorrente = LibreriaContabilita.MovimentiContabili.GetPN(ItemCorrente.IdPrimaNota.ToInt());
                // Matching account lines have the document's TipoRichiesta as account type and the
                // movement's counterparty; if several match, the last one wins because each pass
                // overwrites both values.
                foreach (var item in PNCorrente.ListaConti.Where(x => x.TipoConto ==
                  DocumentoMagazzinoCorrente.TipoRichiesta && x.IdSchedaClifor == ItemCorrente.IdClifor))
                    {
                    idprimanotaconti = item.Id;
                    // A blank line description falls back to the description of the whole
                    // registration.
                    if (string.IsNullOrEmpty(item.DescrizioneRigo))
                        descrizionerigo = PNCorrente.DescrizioneRegistrazione;
                    else descrizionerigo = item.DescrizioneRigo;
                    }
                }
            if (ListaScadenze != null)
                {
                DateTime datadocumento = ItemCorrente.DataDocumento;
                // When the document is linked to an accounting entry, bridator registration date
                // replaces the document date.
                if (!ItemCorrente.IdPrimaNota.IsNullOrZero()) datadocumento = PNCorrente.DataRegistrazione;
                foreach (var item in ListaScadenze)
                    {
                    // Lines with no amount, no discount and no payment record are skipped
                    // entirely.
                    if ((item.Importo == 0 && item.Abbuono == 0) && item.IdIncpag.IsNullOrZero())
                        continue;
                    
                    // A line that has a payment record but now has zero amount and discount gets
                    // that record deleted; every other line is written with the date, description,
                    // account line id and the causal's item management code.
                    if (!item.IdIncpag.IsNullOrZero() && item.Importo == 0 && item.Abbuono == 0) 
                        Libreria.PartiteAperte.CancellaIncassoPagamento(item.IdIncpag);
                    else Libreria.PartiteAperte.AggiornaIncassoPagamento(item, datadocumento, descrizionerigo, idprimanotaconti, CausaleCorrente.GestionePartite);
                    }
                }
            }

        #region POPUP
        /// <summary>
        /// Crea il popup Codice Articolo a secondo del datacontext
        /// </summary>
        public ContextMenu CreaPopupArticolo(bool chiudipage)
            {
            // When the flag is off, null is returned and the menu is left untouched.
            if (!MostraPopupArticoloCodice) return null;
            // Items are cleared on every build so entries from a previous opening do not pile up.
            PopupArticoloCodice.Items.Clear();
            // The article description is used as a header only when an article is loaded and its
            // description is not empty.
            if ((ArticoloCorrente != null) && !string.IsNullOrEmpty(ArticoloCorrente.Descrizione))
                {
                MenuItem item = new MenuItem();
                item.Header = ArticoloCorrente.Descrizione;
                PopupArticoloCodice.Items.Add(item);
                PopupArticoloCodice.Items.Add(new Separator());
                }
            creaPopupStandard(PopupArticoloCodice, chiudipage);

            // The document search entries appear only when at least one line of the movement has
            // an article id.
            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo!=null).Count() != 0)
                {
                PopupArticoloCodice.Items.Add(CreaRigoPopupArticolo("F8 - Ricerca articolo documento", chiudipage));
                PopupArticoloCodice.Items.Add(CreaRigoPopupArticolo("shift + F8 - Ricerca rigo documento", chiudipage));
                }
            // The substitute and spare-part searches are offered only on a line that has not been
            // saved yet (Id 0).
            if (ItemArticoloCorrente.Id == 0)
                {
                PopupArticoloCodice.Items.Add(CreaRigoPopupArticolo("F9 - Ricerca articolo sostitutivi", chiudipage));
                PopupArticoloCodice.Items.Add(CreaRigoPopupArticolo("shift + F9 - Ricambi / Consumabili", chiudipage));
                }
            
            // The article list entry needs a counterparty on the movement.
            if (!ItemCorrente.IdClifor.IsNullOrZero()) PopupArticoloCodice.Items.Add(CreaRigoPopupArticolo("F10 - Elenco articoli", chiudipage));
            return PopupArticoloCodice;
            }

        /// <summary>
        /// Compila la sezione standard sia per il popup articolo codice che il popup articolo descrizione
        /// </summary>
        /// <param name="PopupArticolo">Apre il popup corretto se articlo codice o articolo descrzione</param>
        /// <param name="chiudipage">True / False</param>
        private void creaPopupStandard(ContextMenu PopupArticolo, bool chiudipage)
            {
            // These shared entries follow whatever header the calling popup has already added, for
            // both the code and the description popup.
            PopupArticolo.Items.Add(CreaRigoPopupArticolo("F3 - Ricerca articolo", chiudipage));
            PopupArticolo.Items.Add(new Separator());
            if (ItemArticoloCorrente.Rigo != 1) PopupArticolo.Items.Add(CreaRigoPopupArticolo("F4 - Rigo precedente", chiudipage));
            PopupArticolo.Items.Add(CreaRigoPopupArticolo("F5 - Rigo successivo", chiudipage));
            if (ItemCorrente.ListaMovimentiArticoli != null)
                PopupArticolo.Items.Add(CreaRigoPopupArticolo("F12 - Ultimo rigo", chiudipage));
            PopupArticolo.Items.Add(CreaRigoPopupArticolo("F11 - Primo rigo", chiudipage));
            // Insertion is offered only when some line has a higher Rigo than the current one,
            // that is, when the current line is not the last.
            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo > ItemArticoloCorrente.Rigo).Count() != 0)
                PopupArticolo.Items.Add(CreaRigoPopupArticolo("F6 - Inserimento rigo", chiudipage));
            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo != null).Count() > 0)
                {
                if (ItemArticoloCorrente != null && ItemArticoloCorrente.Id != 0) 
                    PopupArticolo.Items.Add(CreaRigoPopupArticolo("shift + F6 - Sposta rigo documento", chiudipage));
                }
            bool testo = true;
            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo == ItemArticoloCorrente.Rigo - 1).Count() != 0)
                {
                Movimentimagazzinoarticoli movimenti = ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo == (ItemArticoloCorrente.Rigo - 1)).First();
                if (movimenti.Id != 0) testo = false;
                }
            if (ItemArticoloCorrente.Rigo == 1) testo = false;
            if (testo) PopupArticolo.Items.Add(CreaRigoPopupArticolo("F7 - Cancella rigo", chiudipage));
            // A closing separator divides the shared block from anything the caller adds
            // afterwards.
            PopupArticolo.Items.Add(new Separator());
            }

        /// <summary>
        /// Crea il popup articolo descrizione con il rigo descrittivo e le opzioni
        /// </summary>
        public ContextMenu CreaPopupArticoloDescrizione(bool chiudipage)
            {
            if (!MostraPopupArticoloDescrizione) return null;
            PopupArticoloDescrizione.Items.Clear();
            MenuItem item = new MenuItem();
            // The header is the line's own description, not the article's, and it is added even
            // when that description is empty.
            item.Header = ItemArticoloCorrente.DescrizioneRigo;
            PopupArticoloDescrizione.Items.Add(item);
            PopupArticoloDescrizione.Items.Add(new Separator());
            creaPopupStandard(PopupArticoloDescrizione, chiudipage);
            return PopupArticoloDescrizione;
            }

        /// <summary>
        /// Crea il popup articolo prezzo con i dettagli sull'articolo in esame
        /// </summary>
        public ContextMenu CreaPopupArticoloPrezzo(bool chiudipage)
            {
            if (!MostraPopupArticoloPrezzo) return null;
            // The price popup also returns null when no article is loaded, before the menu is
            // cleared.
            if (ArticoloCorrente == null) return null;
            PopupArticoloPrezzo.Items.Clear();
            MenuItem item = new MenuItem();
            item.Header = ArticoloCorrente.Descrizione;
            PopupArticoloPrezzo.Items.Add(item);
            PopupArticoloPrezzo.Items.Add(new Separator());
            // Entries that need an article appear only when the line has a nonzero IdArticolo.
            if (ItemArticoloCorrente.IdArticolo != 0)
                {
                PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F2 - Altri dati", chiudipage));
                PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F5 - Dati SIAN", chiudipage));
                // The bill of materials entry needs a bill-of-materials unloading causal on the
                // document and either type "D" with no linked document or type "C" with article
                // type "k".
                if (!DocumentoMagazzinoCorrente.IdCausaleScaricoDistintaBase.IsNullOrZero() && ((DocumentoMagazzinoCorrente.TipoRichiesta == "D" && DocumentoMagazzinoCorrente.DocumentoCollegato == null) || (DocumentoMagazzinoCorrente.TipoRichiesta == "C" && ArticoloCorrente.TipoArticolo == "k"))) PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F6 - Distinta base", chiudipage));
                }
            PopupArticoloPrezzo.Items.Add(new Separator());
            // Totale documento is offered only while the line has no imputed unit price.
            if (ItemArticoloCorrente.PrezzoUnitarioImputato == 0) PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F7 - Totale documento", chiudipage));
            if (ItemArticoloCorrente.IdArticolo != 0)
                {
                PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F8 - Ricerca prezzi", chiudipage));
                PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F9 - Ricerca prezzi (365gg)", chiudipage));
                PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("shift + F9 - Ricerca prezzi (tutti clienti/fornitori)", chiudipage));
                PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F10 - FIFO", chiudipage));
                // The last sale price is offered only for documents of type "C".
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "C") PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F11 - ultimo prezzo vendita", chiudipage));
                PopupArticoloPrezzo.Items.Add(CreaRigoPopupArticolo("F12 - Conferma articolo", chiudipage));
                }
            return PopupArticoloPrezzo;
            }

        /// <summary>
        /// Crea il popup articolo quantità con i dettagli sull'articolo in esame
        /// </summary>
        public ContextMenu CreaPopupArticoloQuantita(bool chiudipage)
            {
            if(!MostraPopupArticoloQta) return null;

            PopupArticoloQta.Items.Clear();
            // Unlike the price popup, the article check comes after clearing, so with no article
            // the menu is left empty and null is returned.
            if (ArticoloCorrente == null) return null;
            MenuItem item = new MenuItem();
            item.Header = ArticoloCorrente.Descrizione;
            PopupArticoloQta.Items.Add(item);
            PopupArticoloQta.Items.Add(new Separator());
            // These entries are added without checking the line's IdArticolo, unlike in the price
            // popup; the bill of materials rule is the same as there.
            PopupArticoloQta.Items.Add(CreaRigoPopupArticolo("F2 - Altri dati", chiudipage));
            PopupArticoloQta.Items.Add(CreaRigoPopupArticolo("F5 - Dati SIAN", chiudipage));
            if (!DocumentoMagazzinoCorrente.IdCausaleScaricoDistintaBase.IsNullOrZero() && ((DocumentoMagazzinoCorrente.TipoRichiesta == "D" && DocumentoMagazzinoCorrente.DocumentoCollegato == null) || (DocumentoMagazzinoCorrente.TipoRichiesta == "C" && ArticoloCorrente.TipoArticolo=="k"))) PopupArticoloQta.Items.Add(CreaRigoPopupArticolo("F6 - Distinta base", chiudipage));
            PopupArticoloQta.Items.Add(CreaRigoPopupArticolo("F12 - Conferma articolo", chiudipage));
            return PopupArticoloQta;
            }


        #endregion

        }// CLasse
    }
