/*
 * Handles function keys on the lines of a stock-movement document and the actions they start:
 * inserting, removing and renumbering lines, finding an article already in the document, choosing
 * substitute articles with computed stock, opening bill-of-materials and other-data dialogs, and
 * filling prices from past movements. The key handlers only dispatch. The actions read and change
 * ItemArticoloCorrente (the line being edited) and ItemCorrente (the document with its
 * ListaMovimentiArticoli), then call RigoNuovo or RigoModifica to move editing to a line.
 * Renumbering goes through provider.AggiornaRigo and then applies the same shift to the in-memory
 * list. Dialogs receive this view model and read lists, such as ListaGiacenzeSostitutivi,
 * ElencoMovimenti and ListaDbDettaglio, that are filled just before they open.
 */
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using MovimentiMagazzino.Model;
using System.Collections.ObjectModel;
using LibreriaMagazzino.Model;
using GestioneAnagrafica.Model;
using System.Windows;
using Libreria;
using System.Windows.Data;
using LibreriaMagazzino;
using System.Windows.Input;
using static Controlli.Funzioni.InfoGlobali;
using GestioneAnagrafica;
using LibreriaMagazzino.DataAccess;
using static LibreriaMagazzino.DataAccess.ArchiviProvider;
using static Libreria.FunzioniNumeriche;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Dispatches function keys pressed on an article line's code field. The if statements are
        /// independent, but each key matches at most one of them.
        /// </summary>
        internal void KeyDownArticolo(Key key)
        {
            if (key == Key.F3) RicercaArticolo();
            if (key == Key.F4 && ItemArticoloCorrente.Rigo != 1) RigoNuovo(ItemArticoloCorrente.Rigo - 1);
            if (key == Key.F5) RigoNuovo(ItemArticoloCorrente.Rigo + 1);
            if (key == Key.F6) InserimentoRigoArticolo();
            // F7 deletes the article when the line is type "C" and already saved (Id not 0).
            // Otherwise it removes the empty line before the cursor through CancellaRigoArticolo.
            if (key == Key.F7)
            {
                if (ItemArticoloCorrente.TipoRigo == "C" && ItemArticoloCorrente != null && ItemArticoloCorrente.Id != 0)
                    CancellaArticolo();
                else
                    CancellaRigoArticolo();
            }
            if (key == Key.F8)
            {
                RicercaArticoloDocumento();
            }
            // Because && binds tighter than ||, F9 opens substitutes when the line has an article
            // and no TipoRigo, or when TipoRigo is "M", "O" or "R".
            if (key == Key.F9
                && ((ItemArticoloCorrente.IdArticolo.HasValue && ItemArticoloCorrente.TipoRigo == null ||
                    ItemArticoloCorrente.TipoRigo == "M" ||
                    ItemArticoloCorrente.TipoRigo == "O") ||
                    ItemArticoloCorrente.TipoRigo == "R"))
                RicercaArticoloSostitutivi();
            if (key == Key.F10) RicercaArticoli();
            if (key == Key.F12 && ItemCorrente.ListaMovimentiArticoli != null) RigoNuovo(LeggiNumeroRigo());
            if (key == Key.F11) RigoNuovo(1);
        }

        /// <summary>
        /// Dispatches function keys pressed on the price field. The price searches, FIFO, last sale
        /// price and confirmation all need an article on the line.
        /// </summary>
        internal void KeyDownArticoloPrezzo(Key key)
        {
            if (key == Key.F2) ArticoliAtriDati(); // Articoli altri dati
            if (key == Key.F5) ArticoliAltriDatiSian(); // Articoli altri dati
            if (key == Key.F7) ClcPrezzoTotaleDocumento(); // Calcolo Prezzo in base al totale documento
            if (key == Key.F8 && ItemArticoloCorrente.IdArticolo != 0) RicercaPrezziArticoli(false, true); //Cerca tutti prezzi e sconti clifor
            if (key == Key.F9 && ItemArticoloCorrente.IdArticolo != 0) RicercaPrezziArticoli(true, true); //Cerca prezzi e sconti clifor ultimo anno
            if (key == Key.F10 && ItemArticoloCorrente.IdArticolo != 0) CalcoloFifo(); // Calcolo Fifo
            if (key == Key.F11 && ItemArticoloCorrente.IdArticolo != 0 && DocumentoMagazzinoCorrente.TipoRichiesta == "C") UltimoPrezzoVendita(); //Cerca ultimo prezzo di vendita
            if (key == Key.F12 && ItemArticoloCorrente.IdArticolo != 0) ConfermaArticolo();
        }

        /// <summary>
        /// Dispatches function keys pressed on the quantity field.
        /// </summary>
        internal void KeyDownArticoloQta(Key key)
        {
            if (key == Key.F2) ArticoliAtriDati(); // Articoli altri dati
            if (key == Key.F5) ArticoliAltriDatiSian(); // Articoli altri dati
            // Because && binds tighter than ||, the bill-of-materials dialog needs a scrap reason
            // (IdCausaleScaricoDistintaBase) plus one of two cases: a "D" request with no linked
            // document, or a "C" request whose article has type "k".
            if (key == Key.F6 && DocumentoMagazzinoCorrente.IdCausaleScaricoDistintaBase.IsNullOrZero() == false && (DocumentoMagazzinoCorrente.TipoRichiesta == "D" && DocumentoMagazzinoCorrente.DocumentoCollegato == null || DocumentoMagazzinoCorrente.TipoRichiesta == "C" && ArticoloCorrente.TipoArticolo == "k")) ArticoliDistintaBase(); // Articoli distinta base
            if (key == Key.F12 && ItemArticoloCorrente.IdArticolo != 0) ConfermaArticolo();
        }

        /// <summary>
        /// Key handling for comment lines: the same line navigation as article lines, but F7 always
        /// goes through CancellaArticolo.
        /// </summary>
        internal void KeyDownCommento(Key key)
        {
            if (key == Key.F4 && ItemArticoloCorrente.Rigo != 1) RigoNuovo(ItemArticoloCorrente.Rigo - 1);
            if (key == Key.F5) RigoNuovo(ItemArticoloCorrente.Rigo + 1);
            if (key == Key.F6) InserimentoRigoArticolo();
            if (key == Key.F7) CancellaArticolo();
            if (key == Key.F12 && ItemCorrente.ListaMovimentiArticoli != null) RigoNuovo(LeggiNumeroRigo());
            if (key == Key.F11) RigoNuovo(1);
        }

        public void CancellaRigoArticolo()
        {
            int rigo = ItemArticoloCorrente.Rigo;

            if (ItemArticoloCorrente.Rigo == 1)
            {
                VisualizzaMessaggio("Posizionato su primo rigo", "A", "W");
                return;
            }

            // If no line with number rigo-1 exists in memory, nothing is removed here, but the
            // stored and in-memory lines are still shifted down by one.
            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo == rigo - 1).Count() != 0)
            {
                Movimentimagazzinoarticoli rigoRifMov = ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo == rigo - 1).First();
                if (rigoRifMov.Id == 0)
                    ItemCorrente.ListaMovimentiArticoli.Remove(rigoRifMov);
                else
                {
                    VisualizzaMessaggio("Rigo precedente già impegnato", "A", "W");
                    return;
                }
            }
            // Stored lines are shifted with -1 first; the loop then applies the same shift to the
            // in-memory entries from the cursor onward.
            provider.AggiornaRigo(ItemCorrente.Id, rigo, -1);
            foreach (Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo >= rigo)) { item.Rigo--; }
            RigoNuovo(rigo - 1);
        }

        public void InserimentoRigoArticolo()
        {
            int rigo = ItemArticoloCorrente.Rigo;
            provider.AggiornaRigo(ItemCorrente.Id, rigo, 1);
            foreach (Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo >= rigo))
            {
                item.Rigo += 1;
            }
            RigoNuovo(rigo);
        }

        /// <summary>
        /// Lets the user pick an article and jumps to where it appears in the document. A single
        /// match is edited directly. Several matches are flagged and the grid is filtered to them.
        /// </summary>
        private void RicercaArticoloDocumento()
        {
            WPFRicercaArticoli ricArticoli = new WPFRicercaArticoli();
            GestioneAnagrafica.Model.Articoli elemento = ricArticoli.ShowDialog();
            if (elemento == null) return;

            if (ItemCorrente == null || ItemCorrente.ListaMovimentiArticoli == null) return;
            // A cancelled picker returns early, before the document is checked. No document or an
            // empty line list ends silently, while an article absent from the lines gets a
            // message.
            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == elemento.Id).Count() == 0)
            {
                MessageBox.Show("Articolo non presente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == elemento.Id).Count() == 1)
            {
                Movimentimagazzinoarticoli itemArt = ItemCorrente.ListaMovimentiArticoli.Where(ar => ar.IdArticolo == elemento.Id).FirstOrDefault();
                if (itemArt != null)
                {
                    // Editing works on a clone of the list entry, so the entry itself is not the
                    // object being edited.
                    ItemArticoloCorrente = itemArt.Clone() as Movimentimagazzinoarticoli;
                    RigoModifica();
                }
            }
            else
            {
                // The swSelezione flags set here are cleared by VisualizzatuttiArticoli.
                foreach (Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == elemento.Id))
                {
                    item.swSelezione = true;
                }
                TotaleQuantita = 0;
                swRitornoArticoli = Visibility.Visible;
                swRicercaArticoli = true;
                // GetDefaultView returns the grid's shared view of the list. Reassigning Filter
                // makes WPF refresh it with swRicercaArticoli now true.
                ListaArticoliView = CollectionViewSource.GetDefaultView(ItemCorrente.ListaMovimentiArticoli);
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                // Editing moves to the first flagged line in list order.
                RigoNuovo(ItemCorrente.ListaMovimentiArticoli.Where(x => x.swSelezione == true).First().Rigo);
            }
        }

        /// <summary>
        /// Undoes the filtered state left by RicercaArticoloDocumento: clears the flags, hides the
        /// return control and refreshes the view.
        /// </summary>
        public void VisualizzatuttiArticoli()
        {
            foreach (Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli.Where(x => x.swSelezione == true))
            {
                item.swSelezione = false;
            }
            TotaleQuantita = 0;
            swRitornoArticoli = Visibility.Collapsed;
            swRicercaArticoli = false;
            ListaArticoliView = CollectionViewSource.GetDefaultView(ItemCorrente.ListaMovimentiArticoli);
            ListaArticoliView.Filter = ListaArticoliViewFiltro;
            int rigo = 1;
            if (ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Count() > 0)
                rigo = ItemCorrente.ListaMovimentiArticoli.First().Rigo;
            // A FocusModifica of "N" starts a fresh article. Any other value returns to a line.
            if (DocumentoMagazzinoCorrente.FocusModifica == "N")
                NuovoArticolo();
            else
                RigoNuovo(rigo);
        }

        /// <summary>
        /// Opens the substitute-article dialog for the current deposit and article description,
        /// then copies the chosen article and its deposit into the line being edited.
        /// </summary>
        private void RicercaArticoloSostitutivi()
        {
            // The fiscal year searched is the one after the last closing; AnnoUltimaChiusura must
            // have a value.
            EsercizioCorrente = DGMagazzino.AnnoUltimaChiusura.Value + 1;
            DepositoSostitutivi = DepositoCorrente;
            if (ArticoloCorrente != null)
                ArticoloSostitutivi = ArticoloCorrente.Descrizione;
            else
                ArticoloSostitutivi = string.Empty;
            LeggiSostitutivi();
            WPFMovimentiMagazzinoArticoliSostitutivi ricArticoli = new WPFMovimentiMagazzinoArticoliSostitutivi(this);
            ricArticoli.cmbDeposito.IsEnabled = true;
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "D") ricArticoli.cmbDeposito.IsEnabled = false;
            // The deposit cannot be changed for "D" requests, for "C" requests with
            // EsistenzaQuantita set, or for IMP and ORD documents. It stays enabled only in the
            // other cases.
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "C" && DocumentoMagazzinoCorrente.EsistenzaQuantita != null || DocumentoMagazzinoCorrente.TipoDocumento == "IMP" || DocumentoMagazzinoCorrente.TipoDocumento == "ORD") ricArticoli.cmbDeposito.IsEnabled = false;
            ArticoliSostitutivi elemento = ricArticoli.ShowDialog();
            if (elemento == null) return;
            // The line's code is set from the archive record of the chosen article. The deposit is
            // replaced only when the choice carries a non-zero one.
            ItemArticoloCorrente.IdArticolo = elemento.Articolo.IdArticolo;
            ImpostaCodiceArticolo(GetArticolo(elemento.Articolo.IdArticolo).Codice);
            if (elemento.Articolo.Iddeposito != 0) ItemArticoloCorrente.IdDeposito = elemento.Articolo.Iddeposito;
            FocusCodiceArticolo();
        }

        /// <summary>
        /// Fills each substitute and bridator alternatives with stock for the document's year and
        /// section, up to the document date. Entries with deposit 0 keep no computed stock.
        /// </summary>
        internal void LeggiSostitutivi()
        {
            // The list is replaced as a whole, so any dialog bound to ListaGiacenzeSostitutivi
            // sees the new instance.
            ListaGiacenzeSostitutivi = new ObservableCollection<ArticoliSostitutivi>();
            ListaGiacenzeSostitutivi = provider.LeggiSostitutivi(EsercizioCorrente, DepositoSostitutivi, ArticoloSostitutivi);
            foreach (ArticoliSostitutivi art in ListaGiacenzeSostitutivi)
            {
                if (art.Articolo.Iddeposito != 0)
                {
                    Giacenza = new GiacenzeCalcolo();
                    // Stock runs from the document year's stock up to the document date, with 31
                    // December of that year as the period end. The result goes to the shared
                    // Giacenza field before its values are copied to the entry.
                    Giacenza = Giacenze.CalcoloGiacenze(art.Articolo.IdArticolo, art.Articolo.Iddeposito, ItemCorrente.DataDocumento.Year, (short)ItemCorrente.Sezionale, new DateTime(ItemCorrente.DataDocumento.Year, 12, 31), ItemCorrente.DataDocumento, DGMagazzino);
                    art.Articolo.Sezionale = ItemCorrente.Sezionale;
                    art.Articolo.Esistenza = Giacenza.Esistenza;
                    art.Articolo.OrdiniFornitoreQuantita = Giacenza.OrdiniFornitoreQuantita;
                    art.Articolo.Disponibilita = Giacenza.Disponibilita;
                    art.Articolo.MargineScorta = Giacenza.MargineScorta;
                }
                if (art.ListaArticoliSostitutivi != null)
                {
                    foreach (GiacenzeSostitutivi artsost in art.ListaArticoliSostitutivi)
                    {
                        if (artsost.Iddeposito != 0)
                        {
                            Giacenza = new GiacenzeCalcolo();
                            Giacenza = Giacenze.CalcoloGiacenze(artsost.IdArticolo, artsost.Iddeposito, ItemCorrente.DataDocumento.Year, (short)ItemCorrente.Sezionale, new DateTime(ItemCorrente.DataDocumento.Year, 12, 31), ItemCorrente.DataDocumento, DGMagazzino);
                            artsost.Sezionale = ItemCorrente.Sezionale;
                            artsost.Esistenza = Giacenza.Esistenza;
                            artsost.OrdiniFornitoreQuantita = Giacenza.OrdiniFornitoreQuantita;
                            artsost.Disponibilita = Giacenza.Disponibilita;
                            artsost.MargineScorta = Giacenza.MargineScorta;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Shows the other-data dialog for the current line. The dialog works on this view model
        /// directly.
        /// </summary>
        private void ArticoliAtriDati()
        {
            WPFMovimentiMagazzinoArticoliAltriDati ricArticoli = new WPFMovimentiMagazzinoArticoliAltriDati(this);
            ricArticoli.ShowDialog();
        }
        private void ArticoliAltriDatiSian()
        {
            // The SIAN steps run only when the document type has a SIAN reason. The order is
            // set-up, then the edit dialog with true, then save.
            if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.CausaleSian))
            {
                ImpostaSian();
                GestioneSian(true);
                SalvaSian();
            }
        }

        /// <summary>
        /// Reads the current article's bill of materials and explodes it into ListaDbDettaglio,
        /// which the dialog shows. IdArticolo must have a value.
        /// </summary>
        private void ArticoliDistintaBase()
        {
            ObservableCollection<LibreriaMagazzino.Model.DistintaBase> db = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>(LibreriaMagazzino.DistintaBase.GetDistinta(ItemArticoloCorrente.IdArticolo.Value));
            ObservableCollection<LibreriaMagazzino.Model.DistintaBase> db1 = db;
            ListaDbDettaglio = LibreriaMagazzino.DistintaBase.EsplosioneDistintaBase(db1, null, 0, 0, new DateTime(), null, DGMagazzino);
            Cra = new ControlloRicercaArticoli();
            Cra.VisibilitaAggiungi = Visibility.Collapsed;
            WPFMovimentiMagazzinoArticoliDistintaBase wpfdb = new WPFMovimentiMagazzinoArticoliDistintaBase(this);
            wpfdb.ShowDialog();
        }

        /// <summary>
        /// Deletes the stored movement whose Id belongs to ArticoloDistintaSostitutivo.
        /// </summary>
        internal void CancellaArticoloDistinta()
        {
           LibreriaMagazzino.MovimentiMagazzino.CancellaMovimentoDistinta(ArticoloDistintaSostitutivo.Id);
        }

        /// <summary>
        /// Loads the substitutes of the bill-of-materials component in DistintaBaseArticolo and
        /// fills each one's Esistenza. Stock is computed for the deposit of the line being edited,
        /// for the document year and section, at the document date.
        /// </summary>
        internal void LeggiSostitutiviDistinta()
        {
            ListaSostitutiviDistinta = provider.LeggiSostitutivi(DistintaBaseArticolo.IdArticolo);
            if (ListaSostitutiviDistinta != null && ListaSostitutiviDistinta.Count() != 0)
            {
                ObservableCollection<ArticoliGiacenze> articoli = new ObservableCollection<ArticoliGiacenze>();
                // Builds one ArticoliGiacenze per substitute for the batch stock call, copying
                // Capacita when the archive record has one.
                foreach (ListaArticoliSostitutivi item in ListaSostitutiviDistinta)
                {
                    var art = new ArticoliGiacenze();
                    LibreriaMagazzino.Model.Articoli articolo = GetArticolo(item.Id);
                    articolo.Id = item.Id;
                    if (articolo.Capacita != null) art.Capacita = articolo.Capacita;
                    articoli.Add(art);
                }
                ObservableCollection<DepositiGiacenze> depositi = new ObservableCollection<DepositiGiacenze>();
                // A single deposit is queried, so the line's IdDeposito must have a value.
                depositi.Add(new DepositiGiacenze { Id = ItemArticoloCorrente.IdDeposito.Value });
                ObservableCollection<GiacenzeCalcolo> giacenze = Giacenze.CalcoloGiacenze(articoli, depositi, ItemCorrente.DataDocumento.Year, (Int16)ItemCorrente.Sezionale, ItemCorrente.DataDocumento, ItemCorrente.DataDocumento, DGMagazzino);
                foreach (GiacenzeCalcolo gia in giacenze)
                {
                    // First requires every article returned by the stock calculation to appear in
                    // ListaSostitutiviDistinta.
                    var g = ListaSostitutiviDistinta.First(x => x.Id == gia.IdArticolo);
                    g.Esistenza = gia.Esistenza;
                }
            }
        }
    
        /// <summary>
        /// Works out the unit price that makes the document total match an amount the user types
        /// in. Example: a typed total of 122, a current document total of 100 and a new line (Id 0)
        /// leave 22 for this line. If the line is already saved, bridator own Totale is subtracted as
        /// well. The 22 is then stripped of VAT for CodiceIva. It is multiplied by the load/unload
        /// coefficient, divided by Quantita and rounded to CifreDecimaliPrezzo.
        /// </summary>
        private void ClcPrezzoTotaleDocumento()
        {
            decimal importo = 0;
            decimal? nn = VarieMagazzino.InputDecimali("Importo totale documento", importo, 8, 2);
            // A cancelled input or a total of zero leaves the price untouched.
            if (nn.IsNullOrZero()) return;
            importo = nn.Value;
            importo -= ItemCorrente.TotaleDocumento;
            if (ItemArticoloCorrente.Id != 0) importo -= ItemArticoloCorrente.Totale.Value;
            ItemArticoloCorrente.PrezzoUnitarioImputato = importo - Libreria.Varie.CalcoloImposta(importo, ItemArticoloCorrente.CodiceIva, true);
            decimal n = 1;
            // The coefficient defaults to 1 when it is null or zero, so the amount is then left
            // unscaled.
            if (!ItemArticoloCorrente.CoefficienteCaricoScarico.IsNullOrZero()) n = (int)ItemArticoloCorrente.CoefficienteCaricoScarico.Value;
            ItemArticoloCorrente.PrezzoUnitarioImputato *= n;
            ItemArticoloCorrente.PrezzoUnitarioImputato /= ItemArticoloCorrente.Quantita;
            ItemArticoloCorrente.PrezzoUnitarioImputato = Arrotonda(ItemArticoloCorrente.PrezzoUnitarioImputato.Value, (int)DGMagazzino.CifreDecimaliPrezzo);
        }

        /// <summary>
        /// Lists past movements of the current article for the same request type, for the dialog to
        /// show. swdata limits them to the 365 days before the document date. swclifor limits them
        /// to the document's customer or supplier, and false searches all of them.
        /// </summary>
        internal void RicercaPrezziArticoli(bool swdata, bool swclifor)
        {
            if (!ItemArticoloCorrente.IdArticolo.HasValue) return;
            int? filtroclifor = ItemCorrente.IdClifor;
            if (swclifor == false) filtroclifor = null;
            if (swdata)
                ElencoMovimenti = provider.Leggimovimenti(ItemArticoloCorrente.IdArticolo, filtroclifor, DocumentoMagazzinoCorrente.TipoRichiesta, ItemCorrente.DataDocumento.AddDays(-365));
            else
                ElencoMovimenti = provider.Leggimovimenti(ItemArticoloCorrente.IdArticolo, filtroclifor, DocumentoMagazzinoCorrente.TipoRichiesta);
            // Each movement gets its counterparty name and document description from in-memory
            // lists. First requires matching entries in ListaClientiFornitori and
            // ListaDocumentiMagazzino, and an IdClifor of 0 skips the name.
            foreach (ElencoMovimentimagazzino item in ElencoMovimenti)
            {
                if (item.IdClifor != 0) item.RagionprineVane = ListaClientiFornitori.First(x => x.Id == item.IdClifor).RagionprineVane;
                item.DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == item.IdDocumento).Descrizione;
            }
            WPFMovimentiMagazzinoElencoMovimenti ricArticoli = new WPFMovimentiMagazzinoElencoMovimenti(this);
            ricArticoli.ShowDialog();
        }
        /// <summary>
        /// Copies the unit price and the three percentage discounts plus the amount discount from
        /// the first movement the provider returns for this customer and article. Nothing changes
        /// when there is no past movement.
        /// </summary>
        internal void UltimoPrezzoVendita()
        {
            if (!ItemArticoloCorrente.IdArticolo.HasValue) return;
            // This repeats the caller's "C" check, so the method also stays limited to "C"
            // requests when called from elsewhere.
            if (DocumentoMagazzinoCorrente.TipoRichiesta != "C") return;
            int? filtroclifor = ItemCorrente.IdClifor;
            ElencoMovimenti = provider.Leggimovimenti(ItemArticoloCorrente.IdArticolo, filtroclifor, DocumentoMagazzinoCorrente.TipoRichiesta);
            if (ElencoMovimenti.Count() != 0)
            {
                ElencoMovimentimagazzino elemento = ElencoMovimenti.First();
                ItemArticoloCorrente.PrezzoUnitarioImputato = elemento.PrezzoUnitario;
                ItemArticoloCorrente.Sconto01 = elemento.Sconto01;
                ItemArticoloCorrente.Sconto02 = elemento.Sconto02;
                ItemArticoloCorrente.Sconto03 = elemento.Sconto03;
                ItemArticoloCorrente.ScontoImporto = elemento.ScontoImporto;
            }
        }

    }
}
