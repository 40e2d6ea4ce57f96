/*
 * Removes warehouse movements together with the accounting records tied to them, keeps the stored
 * corrispettivi totals in step with a document, and opens several maintenance pages of the
 * movements view model. CancellazioniMovimenti walks every movement matching the filters. For each
 * one it drops the payment entry and deletes the movement with its open item, logs it, and then
 * calls CancellaContabilizzazione to remove the linked journal entry. RegistraPNCorrispettivi adds
 * or subtracts a document's amounts through AggiornaCorrispettivi and AggiornaCorrispettiviConti,
 * which work on ListaCorrispettivi and ListaCorrispettiviConti and need them loaded first. The
 * remaining methods prepare and open or close pages for deletion, duplicate search, spare parts
 * and numbering checks.
 */
using Libreria;
using Libreria.DataAccess.ModelliStampe;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Relies on ItemCorrente and DocumentoMagazzinoCorrente being set by the caller. It does
        /// nothing for documents flagged for corrispettivi accounting, or for movements with no
        /// linked journal entry.
        /// </summary>
        private void CancellaContabilizzazione()
        {
            if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == null
                || DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == false)
            {
                if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNota))
                {
                    // CausaleCorrente may be left from an earlier document or be empty, so it is
                    // looked up by the document's registration causale only when missing.
                    if (CausaleCorrente == null)
                        CausaleCorrente = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento);
                    bool swcancellapn = true;
                    // PNCorrente is kept after the deletion, because its IVA protocol and
                    // financial year are still read for the numbering step below.
                    PNCorrente = MovimentiContabili.GetPN(ItemCorrente.IdPrimaNota.Value);
                    // An entry already printed on the bound journal or on the IVA registers is
                    // kept. Both checks run, so the user can get two warnings.
                    if (PNCorrente.swGiornaleBollato)
                    {
                        MessageBox.Show("ATTENZIONE!! Registrazione stampata su bollato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        swcancellapn = false;
                    }
                    if (PNCorrente.swRegistriIVA)
                    {
                        MessageBox.Show("ATTENZIONE!! Registrazione stampata su registri IVA!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        swcancellapn = false;
                    }
                    // Any withholding certificate is found before the entry goes, so bridator id can be
                    // passed to CancellaPN along with it.
                    Certificazioni swcertificazioni = LibreriaMagazzino.MovimentiMagazzino.CalcoloRitenutaAcconto(ItemCorrente, DocumentoMagazzinoCorrente.TipoRichiesta, DocumentoMagazzinoCorrente.TipoDocumentoStampa);
                    if (swcancellapn)
                    {
                        // The id is copied out before the link on the movement is cleared and
                        // saved. Only then is the entry deleted, so the saved movement never
                        // points at a removed entry.
                        int idPN = ItemCorrente.IdPrimaNota.Value;
                        var idcert = 0;
                        if (swcertificazioni != null) idcert = swcertificazioni.Id;
                        ItemCorrente.IdPrimaNota = null;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                        MovimentiContabili.CancellaPN(idPN, false, 0, idcert);
                        // Only entries with both an IVA sezionale on the causale and a protocol
                        // number pass their protocol to Varie.ScalaNumerazione under "PROTC" for
                        // the entry's financial year.
                        if (!FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVA)
                            && !FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloIva))
                        {
                            Varie.ScalaNumerazione("PROTC", AziendaCorrente.Codice, CodiceAttivita, PNCorrente.Esercizio, CausaleCorrente.SezionaleIVA.Value, "", PNCorrente.ProtocolloIva.Value);
                        }
                    }

                }
            }
        }

        /// <summary>
        /// segno is multiplied into every amount, so +1 adds this document's figures to the stored
        /// totals and -1 takes them back out.
        /// </summary>
        private void RegistraPNCorrispettivi(int segno)
        {
            if (DocumentoMagazzinoCorrente == null) return;
            // Documents in sezionale 99, and documents without a number, are never posted to
            // corrispettivi.
            if (ItemCorrente.Sezionale == 99 || string.IsNullOrEmpty(ItemCorrente.NumeroDocumento)) return;
            Modellicontabili ModelloCausale = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            // The "PA" row of the causale's accounting model supplies the account that receives
            // any part of the total not covered by an explicit payment line.
            Modellicontabiliconti ContoPareggio = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
            // Existing rows for the activity, sezionale and document date are loaded first, so the
            // updates below add onto what is stored instead of overwriting it.
            ListaCorrispettivi = provider.GetCorrispettivi(IdAttivita, SezionaleCorrente.Sezionale, ItemCorrente.DataDocumento);
            ListaCorrispettiviConti = provider.GetCorrispettiviConti(IdAttivita, SezionaleCorrente.Sezionale, ItemCorrente.DataDocumento);
            // On a reversal with nothing stored for that day there is nothing to subtract from, so
            // no negative rows are created.
            if (ListaCorrispettivi.Count() == 0 && ListaCorrispettiviConti.Count() == 0 && segno == -1)
                return;
            foreach (Movimentimagazzinoiva itemi in ItemCorrente.ListaMovimentiIva)
            {
                AggiornaCorrispettivi(itemi, segno);
            }
            decimal? totaleincassi;
            totaleincassi = ItemCorrente.TotaleDocumento;
            // Reads the four payment slots IdTipoIncasso01..04 and ImportoIncasso01..04 by
            // property name. The "00" format gives the two-digit suffix.
            for (var i = 1; i <= 4; i++)
            {
                if (ItemCorrente.GetType().GetProperty("IdTipoIncasso" + i.ToString("00")).GetValue(ItemCorrente, null) != null)
                {
                    int idtipoincasso = Convert.ToInt32(ItemCorrente.GetType().GetProperty("IdTipoIncasso" + i.ToString("00")).GetValue(ItemCorrente, null).ToString());
                    int? sottocontoincasso = ListaTipiIncasso.First(x => x.Id == idtipoincasso).SottocontoContabile;
                    decimal? importoincasso = Convert.ToDecimal(ItemCorrente.GetType().GetProperty("ImportoIncasso" + i.ToString("00")).GetValue(ItemCorrente, null).ToString());
                    // Only slots with both an account and an amount are posted, and each posted
                    // amount is taken off the remaining total. Example: total 100, slot 01 has 60
                    // on account X. X gets 60 and 40 is left.
                    if (!FunzioniNumeriche.IsNullOrZero(sottocontoincasso)
                        && !FunzioniNumeriche.IsNullOrZero(importoincasso))
                    {
                        AggiornaCorrispettiviConti("I", sottocontoincasso, importoincasso, null, segno);
                        totaleincassi = FunzioniNumeriche.SottraiValore(totaleincassi, importoincasso);
                    }
                }
            }
            // Whatever remains, 40 in the example above, goes to the "PA" account. A fully covered
            // total leaves zero and posts nothing.
            if (!FunzioniNumeriche.IsNullOrZero(totaleincassi))
                AggiornaCorrispettiviConti("I", ContoPareggio.IdScheda, totaleincassi, null, segno);
            // Rows of type "O" are left out. Each revenue row adds bridator net amount and bridator computed
            // tax to the same key, so the stored value is gross.
            foreach (Movimentimagazzinoconti itemc in ItemCorrente.ListaMovimentiConti.Where(x => x.TipoRigoConti != "O"))
            {
                AggiornaCorrispettiviConti("R", itemc.IdSottoconto, itemc.Importo, itemc.CodiceIva, segno);
                var imposta = Varie.CalcoloImposta(itemc.Importo, itemc.CodiceIva, false);
                AggiornaCorrispettiviConti("R", itemc.IdSottoconto, imposta, itemc.CodiceIva, segno);
            }
            // Both lists are written back only after all amounts have been applied to them in
            // memory.
            provider.AggiornaCorrispettivi(ListaCorrispettivi);
            provider.AggiornaCorrispettiviConti(ListaCorrispettiviConti);
        }

        /// <summary>
        /// Each row is identified by activity, sezionale, date, row type, account, IVA code,
        /// contract, site and cost centre. Any difference in one of these creates a separate row.
        /// </summary>
        private void AggiornaCorrispettiviConti(string tiporigo, int? idscheda, decimal? importoricavo, string codiceciva, int segno)
        {
            Corrispettiviconti ivaricavo = ListaCorrispettiviConti.FirstOrDefault(x => x.IdAttivita == IdAttivita
                                                                                    && x.Sezionale == SezionaleCorrente.Sezionale
                                                                                    && x.DataCorrispettivi == ItemCorrente.DataDocumento
                                                                                    && x.TipoRigo == tiporigo
                                                                                    && x.IdSchedaContabile == idscheda
                                                                                    && x.CodiceIva == codiceciva
                                                                                    && x.IdAppaltoCommessa == ItemCorrente.IdAppaltoCommessa
                                                                                    && x.IdCantiere == ItemCorrente.IdCantiere
                                                                                    && x.IdCentroCosto == ItemCorrente.IdCentroCosto);
            // A missing row is created and appended to ListaCorrispettiviConti, so a later call
            // with the same key in the same run finds and adds to it.
            if (ivaricavo == null)
            {
                ivaricavo = new Corrispettiviconti();
                ivaricavo.IdAttivita = IdAttivita;
                ivaricavo.Sezionale = SezionaleCorrente.Sezionale;
                ivaricavo.DataCorrispettivi = ItemCorrente.DataDocumento;
                ivaricavo.TipoRigo = tiporigo;
                ivaricavo.IdSchedaContabile = idscheda.Value;
                ivaricavo.CodiceIva = codiceciva;
                ivaricavo.IdAppaltoCommessa = ItemCorrente.IdAppaltoCommessa;
                ivaricavo.IdCantiere = ItemCorrente.IdCantiere;
                ivaricavo.IdCentroCosto = ItemCorrente.IdCentroCosto;
                ListaCorrispettiviConti.Add(ivaricavo);
            }
            // With segno -1 on a newly created row the stored amount becomes negative.
            ivaricavo.Importo = FunzioniNumeriche.AggiungiValore(ivaricavo.Importo, importoricavo * segno).Value;
        }

        private void AggiornaCorrispettivi(Movimentimagazzinoiva itemi, int segno)
        {
            // Rows are keyed only by activity, sezionale, date and IVA code, so all documents of a
            // day with the same code add into one row.
            Corrispettivi itemcor = ListaCorrispettivi.FirstOrDefault(x => x.IdAttivita == IdAttivita
                                                                && x.Sezionale == SezionaleCorrente.Sezionale
                                                                && x.DataCorrispettivi == ItemCorrente.DataDocumento
                                                                && x.CodiceIva == itemi.CodiceIva);
            if (itemcor == null)
            {
                itemcor = new Corrispettivi();
                itemcor.IdAttivita = IdAttivita;
                itemcor.Sezionale = SezionaleCorrente.Sezionale;
                itemcor.DataCorrispettivi = ItemCorrente.DataDocumento;
                itemcor.CodiceIva = itemi.CodiceIva;
                ListaCorrispettivi.Add(itemcor);
            }
            // Taxable amount and tax are both added, so the stored amount is the gross for that
            // IVA code. Example: 100 taxable with 22 tax adds 122.
            itemcor.ImportoCorrispettivo = FunzioniNumeriche.AggiungiValore(itemcor.ImportoCorrispettivo, itemi.Imponibile * segno);
            itemcor.ImportoCorrispettivo = FunzioniNumeriche.AggiungiValore(itemcor.ImportoCorrispettivo, itemi.Imposta * segno);
        }

        /// <summary>
        /// Builds the document-type filter list from ListaDocumentiMagazzino, sorted by description
        /// and then code. It puts a "Tutte" entry with Id 0 first and resets swDestinazioni before
        /// showing the deletion page.
        /// </summary>
        internal void CancellaMovimenti()
        {
            ListaDocmagFiltro = new ObservableCollection<Tabelle>();
            Tabelle item = new Tabelle();
            foreach (Documentimagazzino documento in ListaDocumentiMagazzino)
            {
                item = new Tabelle();
                item.Id = documento.Id;
                item.Codice = documento.Codice;
                item.Descrizione = documento.Descrizione;
                ListaDocmagFiltro.Add(item);
            }
            ListaDocmagFiltro = new ObservableCollection<Tabelle>(ListaDocmagFiltro.OrderBy(x => x.Descrizione).ThenBy(c => c.Codice));
            item = new Tabelle();
            item.Id = 0;
            item.Codice = string.Empty;
            item.Descrizione = "Tutte";
            // Index 0 must stay the "Tutte" entry, because CancellazioniMovimenti treats a
            // selection at index 0 as selecting every type.
            ListaDocmagFiltro.Insert(0,item);
            swDestinazioni = false;
            InfoPage.VediPage<UCMovimentiMagazzinoCancellazioni>(ListaUC, this);
        }

        public void ChiudiPaginaCancellazionii()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// The selection is expanded before the confirmation prompt. Answering No, the default
        /// button, leaves every type marked.
        /// </summary>
        internal void CancellazioniMovimenti()
        {
            if (ListaDocmagFiltro[0].Selezionato)
            {
                foreach (Tabelle documento in ListaDocmagFiltro)
                {
                    documento.Selezionato = true;
                }
            }
            if (MessageBox.Show("Confermi la cancellazione dei documenti?", InfoGlobali.TitoloMessaggio,
            MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // Zero number limits are widened to 1 and 9999999999, so an empty range means every
            // number.
            if (DalNumeroFiltro == 0)
                DalNumeroFiltro = 1;
            if (AlNumeroFiltro == 0)
                AlNumeroFiltro = 9999999999;
            // An empty destination filter is replaced by a new object, so its Id can be passed to
            // the query.
            if (DestinazioneCorrenteFiltro == null) DestinazioneCorrenteFiltro = new Clifordestinazioni();
            ObservableCollection<Destinazioni> ListaIdDestinazioni = new ObservableCollection<Destinazioni>();
            // Runs one query per selected document type. Each listed movement is then reloaded in
            // full, and the current document type, causale, payment terms and open item keyed by
            // the movement id and "M" are reset before any check.
            foreach (Tabelle tdoc in ListaDocmagFiltro.Where(x => x.Selezionato))
            {
                ElencoMovimentiMagazzino = provider.GetListaMovimentiMagazzino(DallaDataFiltro, AllaDataFiltro, 
                DalNumeroFiltro, AlNumeroFiltro, MovimentoSezionale, tdoc.Id,
                TipoRichiestaFiltro, IdCliforFiltro, IdDepositoFiltro, TipoDocumentoFiltro, TipoEvasioneFiltro, DocumentiSospesiFiltro,
                IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro,DestinazioneCorrenteFiltro.Id, swSplitPayment, swNonFatturare,swGiaFatturato, DescrizioneRigo,false,ListaTipoDocumenti,false);
                foreach (ListaMovimentimagazzino item in ElencoMovimentiMagazzino)
                {
                    ItemCorrente = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(item.Id);
                    DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == ItemCorrente.IdDocumentiMagazzino);
                    LeggiCausaleContabile();
                    TipiPagamentiCorrente = ListaCondizioniPagamento.FirstOrDefault(x => x.Codice == ItemCorrente.CodicePagamento);
                    PartitaAperta = new Libreria.PartiteAperte.Partite();
                    PartitaAperta = Libreria.PartiteAperte.GetPartita(ItemCorrente.Id, "M");
                    bool swcancella = true;
                    Tabelle dotabts = new Tabelle();
                    // Items with GestionePartite "C" that still have settled amounts or linked
                    // bills are kept, unless the movement has bridator own payment entry. The deletion
                    // itself still goes ahead.
                    if (CausaleCorrente.GestionePartite == "C" && TipiPagamentiCorrente != null)
                    {
                        // For causali with GestionePartite "C" and known payment terms, the
                        // warnings only set swcancella to false. The movement is still deleted
                        // below, and the flag is handed to CancellaMovimento with the open item.
                        if (PartitaAperta.Srenrilor != 0 && FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento))
                        {
                            MessageBox.Show("ATTENZIONE!! Risultano movimenti legati alla partita ,la partita non verrà cancellata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                            swcancella = false;
                        }
                        // Bill checks apply only when the payment type's subtype is "E" and the
                        // open item is of type "C". First requires a matching entry in
                        // ListaTipiEffetti.
                        dotabts = ListaTipiEffetti.First(x => x.Id == TipiPagamentiCorrente.IdTabTipoPagamento);
                        if (dotabts.Sottotipo == "E" && PartitaAperta.Tipo == "C")
                        {
                            if (!Effetti.ctrEffetti(PartitaAperta) && FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento))
                            {
                                MessageBox.Show("ATTENZIONE!! Risultano effetti legati alla partita ,la partita non verrà cancellata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                swcancella = false;
                            }
                        }
                    }
                    // A linked payment entry is unlinked and the movement saved before the entry
                    // is deleted, in the same order used in CancellaContabilizzazione.
                    if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdPrimaNotaIncassoPagamento))
                    {
                        int idpnsaldo = ItemCorrente.IdPrimaNotaIncassoPagamento.Value;
                        ItemCorrente.IdPrimaNotaIncassoPagamento = null;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                        MovimentiContabili.CancellaPN(idpnsaldo, false);
                    }
                    // When swDestinazioni is set, each distinct destination id is collected once,
                    // and all of them are removed in one call after the loop.
                    if (swDestinazioni)
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDestinazione))
                        {
                            if (ListaIdDestinazioni.FirstOrDefault(x => x.Id == ItemCorrente.IdDestinazione) == null)
                            {
                                ListaIdDestinazioni.Add(new Destinazioni { Id = ItemCorrente.IdDestinazione.Value });
                            }
                        }
                    }
                    // A failed deletion ends the whole run at once. The destinations collected so
                    // far are not removed and no completion message appears.
                    if (!provider.CancellaMovimento(ItemCorrente,swcancella, PartitaAperta))
                        return;
                    Varie.RegistraLogOperazione("MovimentiMagazzino", "Cancellato documento " + DocumentoMagazzinoCorrente.Codice + "-" + ItemCorrente.DataDocumento.ToShortDateString() + "-" + ItemCorrente.NumeroDocumento);
                    // Runs after the movement is deleted, using the ItemCorrente and
                    // DocumentoMagazzinoCorrente just loaded for it.
                    CancellaContabilizzazione();
                }
            }
            if (swDestinazioni)
                provider.CancellaDestinazione(ListaIdDestinazioni);
            MessageBox.Show("Cancellazioni effettuate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Works on the list already shown with a document type chosen. It keeps only movements
        /// whose Descrizione appears more than once.
        /// </summary>
        internal void Duplicati()
        {
            if (ElencoMovimentiMagazzino == null)
            {
                MessageBox.Show("Dopo avere impostato i filtri premere il tasto 'VISUALIZZA'", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzinoFiltro))
            {
                MessageBox.Show("Scegliere un tipo documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            foreach (ListaMovimentimagazzino item in ElencoMovimentiMagazzino)
            {
                // Counts the whole list for each item. Example: descriptions A, B, A give counts
                // 2, 1, 2, so only B is marked.
                var numero = ElencoMovimentiMagazzino.Count(x => x.Descrizione == item.Descrizione);
                if(numero==1)
                    item.swSelezione = true;
            }
            // Marked items are dropped and the rest are sorted by description, so repeated
            // descriptions sit next to each other. Items already marked before this call are
            // dropped as well.
            ElencoMovimentiMagazzino = new ObservableCollection<ListaMovimentimagazzino>(ElencoMovimentiMagazzino.Where(x => x.swSelezione == false).OrderBy(x => x.Descrizione));
        }
            

        internal void GestioneRicambiConsumabili()
        {
            // Opens the spare parts window only while ItemArticoloCorrente has Id 0, with a fresh
            // search control shared with the window through this view model.
            if (ItemArticoloCorrente.Id != 0) return;
            Cra = new ControlloRicercaArticoli();
            var winc = new WPFMovimentiMagazzinoArticoliRicambiConsumabili(this);
            winc.ShowDialog();
        }
        internal void LeggiRicambi()
        {
            // Loads spare parts only once an article has been chosen in Cra. Otherwise
            // ListaArticoliRicambi keeps its previous content.
            if (!FunzioniNumeriche.IsNullOrZero(Cra.IdArticolo))
            {
                ListaArticoliRicambi = provider.LeggiRicambi(Cra.IdArticolo.Value);
            }
        }

        internal void ControlloNumerazioneDocumenti()
        {
            // The year to check comes from the start-date filter when set, otherwise from today's
            // date.
            if (!FunzioniNumeriche.IsNullOrZero(DallaDataFiltro)) EsercizioControllo = DallaDataFiltro.Value.Year;
            else EsercizioControllo = DateTime.Today.Year;
            InfoPage.VediPage<UCMovimentiMagazzinoControlloNumerazioni>(ListaUC, this);
        }
        public void ChiudiPaginaControlloNumerazioneDocumenti()
        {
            InfoPage.EsciPage(ListaUC);
        }
    }
}
