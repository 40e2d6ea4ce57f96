/*
 * Loads a stored warehouse movement for editing, reads its customer or supplier data, lot tags and
 * accounting causal, deletes a document, and saves header data only. ModificaMovimento locks the
 * record, clears the selection flags and current selections, and loads ItemCorrente. It then
 * resolves deposits, customer, destination, price list and payment from lists already loaded, and
 * reads the articles, lots, open item and payment warnings. Last, it either locks the header grids
 * of UCMM or opens the article panel. Cancella and SalvaTestata rely on the same shared state that
 * ModificaMovimento fills: ItemCorrente, DocumentoMagazzinoCorrente, CausaleCorrente,
 * PartitaAperta and the sw flags.
 */
using Controlli;
using FatturazioneElettronica.Model.GestioneFE;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Stampe;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.UserControls;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.UserControls;
using LibreriaStampe.RegistratoreCassa;
using MovimentiMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using static LibreriaMagazzino.Effetti;
using Color = System.Windows.Media.Color;
using Point = System.Windows.Point;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Opens document id for editing; every lookup after the load reads the preloaded lists of
        /// this view model, so those lists must already be filled.
        /// </summary>
        public void ModificaMovimento(Int32 id)
        {
            // Clearing the view first means LeggiClifor, which checks UCMM for null, skips bridator
            // control updates while the document is being loaded.
            UCMM = null;
            // The lock is taken before the read, so it is also taken when the id is then found not
            // to exist and the method returns early.
            Libreria.Lock.LockTable("Movmag", id);

            // All swctr flags are false while the selections below are cleared and reassigned from
            // the loaded record; in the code shown, only swctrReferente is set back to true,
            // inside LeggiClifor.
            swctrTipoDocumento = false;
            swctrDeposito = false;
            swDepositoObbl = false;
            swctrClifor = false;
            swctrDestinazione = false;
            swctrListino = false;
            swctrTippag = false;
            swctrReferente = false;
            swctrDepositoCollegato = false;
            // swModifica is true here, so LeggiClifor does not fill the referent combo boxes.
            // swSospeso starts true and is cleared further down only when the document has a
            // number.
            swRicalcoloSpese = true;
            swSospeso = true;
            swNuovoMovimento = false;
            NuovoItem = false;
            swModifica = true;
            swDafatturare = true;
            swPrezziNettiIvati = false;

            DocumentoMagazzinoCorrente = null;
            DepositoCorrente = null;
            DepositoCollegatoCorrente = null;
            ItemClifor = null;
            DestinazioneCorrente = null;
            ListinoVenditaCorrente = null;
            TipiPagamentiCorrente = null;
            ItemReferente = null;

            // ItemCorrentePrecedente gets an empty movement first; if the id is not found, it
            // stays that way.
            ItemCorrentePrecedente = new LibreriaMagazzino.Model.Movimentimagazzino();
            ItemCorrente = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(id);
            if (ItemCorrente == null)
            {
                MessageBox.Show("Richiamo documento inesistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            ListaArticoliEvadere = new ObservableCollection<LibreriaMagazzino.Model.ArticoliEvadere>();

            // The document type must exist in ListaDocumentiMagazzino, because the lines below use
            // DocumentoMagazzinoCorrente without a null check.
            DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == ItemCorrente.IdDocumentiMagazzino);

            // TabellaSian stays an empty object unless the document type has a SIAN causal.
            TabellaSian = new LibreriaMagazzino.Model.Tabellesian();
            if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.CausaleSian))
                TabellaSian = LibreriaMagazzino.DataAccess.Sian.GetTabellasian("01", DocumentoMagazzinoCorrente.CausaleSian);

            swBarcode = false;

            if (ItemCorrente.IdDeposito.HasValue)
                DepositoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == ItemCorrente.IdDeposito);

            if (ItemCorrente.IdDepositoCollegato.HasValue)
                DepositoCollegatoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == ItemCorrente.IdDepositoCollegato);

            // The snapshot is taken before LeggiClifor. It keeps the stored values, and not the
            // delivery hours or default referent that LeggiClifor may then copy into ItemCorrente.
            ItemCorrentePrecedente = ItemCorrente.Clone() as LibreriaMagazzino.Model.Movimentimagazzino;

            if (ItemCorrente.IdClifor != null)
            {
                LeggiClifor(ItemCorrente.IdClifor);
                ItemClifor = ListaClientiFornitori.Where(dati => dati.Id == ItemCorrente.IdClifor).FirstOrDefault();

                ListaDestinazioni = new ObservableCollection<Clifordestinazioni>();
                // The empty collection created on the line above is replaced at once by the
                // provider result. The cast is valid because this block runs only when IdClifor is
                // not null.
                ListaDestinazioni = provider.GetDestinazioni((Int32)ItemCorrente.IdClifor!);
                // A destination id of 0 counts as no destination and leaves DestinazioneCorrente
                // null.
                if (!ItemCorrente.IdDestinazione.IsNullOrZero())
                    DestinazioneCorrente = ListaDestinazioni.Where(dati => dati.Id == ItemCorrente.IdDestinazione).FirstOrDefault();

                if (ItemCorrente.IdListinoVendita != null)
                    ListinoVenditaCorrente = ListaListiniVendita.Where(dati => dati.Id == ItemCorrente.IdListinoVendita).FirstOrDefault();

                if (ItemCorrente.CodicePagamento != null)
                    TipiPagamentiCorrente = ListaCondizioniPagamento.FirstOrDefault(x => x.Codice == ItemCorrente.CodicePagamento);
            }

            // The article table is read even without a customer or supplier, with a null id.
            LeggiTabellaArticoli(ItemCorrente.IdClifor);
            LetturaArticoli();

            // The net to pay is recalculated on the loaded record before the lots and the open
            // item are read.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloNettoPagare(ItemCorrente);

            LeggiLottiArticoli();

            PartitaAperta = new Libreria.PartiteAperte.Partite();
            // The open item is fetched by movement id with kind "M" and replaces the empty
            // instance created on the line above.
            PartitaAperta = Libreria.PartiteAperte.GetPartita(ItemCorrente.Id, "M");
            ScadenzaCorrente = new Libreria.PartiteAperte.Partitescadenze();

            RichiamoPartiteNotaCredito();

            clcAttivita();

            if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == true)
                RegistraPNCorrispettivi(-1);

            // A document without a number stays suspended, because swSospeso was set to true at
            // the start.
            if (!String.IsNullOrEmpty(ItemCorrente.NumeroDocumento))
                swSospeso = false;

            // The payment checks run only when module 2 is active on today's date.
            if (Libreria.Varie.controlloattivazionemodulo(2, DateTime.Today) == true)
            {
                Decimal importodacontabilizzare = ItemCorrente.TotaleDocumento;

                Certificazioni risultatoritenuta = LibreriaMagazzino.MovimentiMagazzino.CalcoloRitenutaAcconto(ItemCorrente, DocumentoMagazzinoCorrente.TipoRichiesta, DocumentoMagazzinoCorrente.TipoDocumentoStampa);
                // The withholding net replaces the document total only if it is nonzero and at
                // least one of withholding, contribution and Enasarco is nonzero. Example: total
                // 1220 with withholding 200 gives net 1020, and 1020 becomes the amount to
                // compare.
                if ((risultatoritenuta.NettoPagare != 0) && ((risultatoritenuta.RitenutaAcconto != 0) || (risultatoritenuta.ImportoContributoCassa != 0) || (risultatoritenuta.Enasarco != 0)))
                {
                    importodacontabilizzare = risultatoritenuta.NettoPagare;
                }

                // For a customer invoice with an accounting causal, any difference between the
                // listed open balance and that amount means a payment was recorded. Example:
                // balance 500 against 1020 shows the warning.
                if (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoRichiesta == "C" && !DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento.IsNullOrZero() && ElencoMovimentiMagazzino != null)
                {
                    MovimentiMagazzino.Model.ListaMovimentimagazzino ScadenzePrimaNota = ElencoMovimentiMagazzino.FirstOrDefault(x => x.Id == ItemCorrente.Id);
                    if (ScadenzePrimaNota != null && ScadenzePrimaNota.SaldoPArtita != importodacontabilizzare)
                        MessageBox.Show("ATTENZIONE !!! Fattura parzialmente/totalmente incassato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                if (DocumentoMagazzinoCorrente.TipoDocumento == "DDT" && DocumentoMagazzinoCorrente.TipoRichiesta == "C")
                {
                    // For a customer delivery note, the four collection amounts are added up, and
                    // any nonzero sum shows the warning.
                    Decimal importoincassato = ItemCorrente.ImportoIncasso01.ToDecimal() + ItemCorrente.ImportoIncasso02.ToDecimal() + ItemCorrente.ImportoIncasso03.ToDecimal() + ItemCorrente.ImportoIncasso04.ToDecimal();
                    if (importoincassato != 0)
                        MessageBox.Show("ATTENZIONE !!! DDT parzialmente/totalmente incassato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }

            DatiRT = DatiRT.LeggiRT("M", ItemCorrente.Id);

            VediPageGestione();
            // false means only a warning. true also locks the header grids in the next condition.
            var es = provider.LeggiTabellafe(ItemCorrente.Id);
            if (es == false)
                MessageBox.Show("ATTENZIONE!! documento inviato ma non consegnato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            if (es == true)
                MessageBox.Show("ATTENZIONE!! documento inviato e consegnato. Non modificabile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            // && binds tighter than ||, so the header is locked when the document is linked to a
            // deferred invoice and editing of accounted documents is not allowed, or when the
            // e-invoice was delivered. Otherwise the article panel is opened.
            if (!ItemCorrente.IdFatturaDifferita.IsNullOrZero() && Libreria.InfoGlobali.swMagModificaDocContabilizzato != true || (es == true))
            {
                UCMM.grdDocumento.IsEnabled = false;
                UCMM.grdData.IsEnabled = false;
                UCMM.grdDeposito.IsEnabled = false;
                UCMM.grdSospeso.IsEnabled = false;
                UCMM.grdReferente.IsEnabled = false;
                UCMM.cmbDepositoCollegato.IsEnabled = false;
                UCMM.grdClifor.IsEnabled = false;
                UCMM.grdNote.IsEnabled = false;
                UCMM.grdpoiReferenti.IsEnabled = false;
                UCMM.grdCommessa.IsEnabled = false;
                UCMM.grdListino.IsEnabled = false;
            }
            else
                PannelloArticoli();
        }

        /// <summary>
        /// Builds the lot tag of every row that has an article; rows whose IdArticolo is null or 0
        /// are skipped. ListaMovimentiArticoli must not be null.
        /// </summary>
        private void LeggiLottiArticoli()
        {
            foreach (Movimentimagazzinoarticoli a in ItemCorrente.ListaMovimentiArticoli!)
            {
                if (!a.IdArticolo.IsNullOrZero())
                    LeggiLottiArticolo(a);
            }
        }

        /// <summary>
        /// Adds the lots, serials and expiry dates read for the row to TagLotti. The prefix is
        /// added only when TagLotti is empty, so text from an earlier call is extended, not
        /// replaced. Example: lot A1 with quantity 5, then lot B2 with quantity 1, gives "Lotti:
        /// A1(5)-B2-".
        /// </summary>
        private void LeggiLottiArticolo(Movimentimagazzinoarticoli item)
        {
            var lotti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(item.Id);
            if (lotti != null && lotti.Count() != 0)
            {
                foreach (Movimentazionearticoli l in lotti)
                {
                    if (String.IsNullOrEmpty(item.TagLotti))
                        item.TagLotti = "Lotti: ";

                    if (!String.IsNullOrEmpty(l.Lotto))
                    {
                        item.TagLotti += l.Lotto;
                        // A quantity of 0 or 1 is left out of the tag.
                        if (l.Quantita != 0 && l.Quantita != 1) item.TagLotti = item.TagLotti + "(" + l.Quantita.ToString() + ")";
                        item.TagLotti += "-";
                    }

                    if (!String.IsNullOrEmpty(l.Matricola)) item.TagLotti = item.TagLotti + l.Matricola + "-";

                    if (!l.DataScadenza.IsNullOrZero()) item.TagLotti = item.TagLotti + l.DataScadenza!.Value.ToShortDateString() + "-";
                }
            }
        }

        private void LeggiTabellaArticoli(Int32? idclifor)
        {
            // Replaces ListaArticoli with the articles for this customer or supplier (which may be
            // null), filtered by ArticoliRicerca.
            ListaArticoli = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticoli(idclifor, ArticoliRicerca);
        }

        private void LeggiCausaleContabile()
        {
            // Causal and IVA sections are reset to empty objects, so they stay non-null when the
            // document type has no registration causal.
            CausaleCorrente = new LibreriaContabilita.Model.Causalicontabili();
            SezionaleCorrente = new LibreriaContabilita.Model.Sezionaliiva();
            SezionaleCorrenteCEE = new LibreriaContabilita.Model.Sezionaliiva();
            if (!DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento.IsNullOrZero())
            {
                // The causal must be in ListaCausali, because the next line reads its register
                // without a null check.
                CausaleCorrente = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento);
                SezionaleCorrente = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva(CausaleCorrente.RegistroIVA!, CausaleCorrente.SezionaleIVA.ToInt()!);
                // The CEE section is read from register "V" only when the causal names one.
                if (!CausaleCorrente.SezionaleIVACEE.IsNullOrZero())
                    SezionaleCorrenteCEE = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva("V", CausaleCorrente.SezionaleIVACEE!.Value);
            }
        }

        /// <summary>
        /// Makes idclifor the document's customer or supplier and loads its data. idclifor must not
        /// be null, because .Value is read. Referent defaults and delivery hours are filled only
        /// where the document has none.
        /// </summary>
        private void LeggiClifor(Int32? idclifor)
        {
            CliforCorrente = new Model.Clifor();
            swctrReferente = false;
            ItemReferente = null;
            swctrReferente = true;
            CliforCorrente = provider.GetClifor(idclifor.Value);

            // The change is logged only when the document already had a different nonzero
            // customer; both ids must be in ListaClientiFornitori, or First throws.
            if (!ItemCorrente.IdClifor.IsNullOrZero() && ItemCorrente.IdClifor != idclifor)
                Libreria.Varie.RegistraLogOperazione("MovimentiMagazzino", "Cambio Cliente/Fornitore " + ListaClientiFornitori.First(x => x.Id == ItemCorrente.IdClifor).Codice.ToString() + "-" + ListaClientiFornitori.First(x => x.Id == idclifor).Codice.ToString());

            ItemCorrente.IdClifor = idclifor;

            // Each of the four delivery time slots is copied from the customer only when the
            // document's slot is empty and the customer's is set; existing values are never
            // overwritten.
            if (ItemCorrente.OrarioConsegnaMerceDa.IsNullOrZero() && !CliforCorrente.OrarioConsegnaMerceDa.IsNullOrZero() )
                ItemCorrente.OrarioConsegnaMerceDa = CliforCorrente.OrarioConsegnaMerceDa;
            
            if (ItemCorrente.OrarioConsegnaMerceA.IsNullOrZero() && !CliforCorrente.OrarioConsegnaMerceA.IsNullOrZero() )
                ItemCorrente.OrarioConsegnaMerceA = CliforCorrente.OrarioConsegnaMerceA;

            if (ItemCorrente.OrarioConsegnaMerceDa02.IsNullOrZero() && !CliforCorrente.OrarioConsegnaMerceDa02.IsNullOrZero() )
                ItemCorrente.OrarioConsegnaMerceDa02 = CliforCorrente.OrarioConsegnaMerceDa02;
            
            if (ItemCorrente.OrarioConsegnaMerceA02.IsNullOrZero() && !CliforCorrente.OrarioConsegnaMerceA02.IsNullOrZero() )
                ItemCorrente.OrarioConsegnaMerceA02 = CliforCorrente.OrarioConsegnaMerceA02;

            // The referent control stays hidden unless the document type qualifies and the
            // customer has at least one referent.
            swReferenteVisibile = Visibility.Hidden;
            if (DocumentoMagazzinoCorrente.TipoDocumento == "PR" ||
                DocumentoMagazzinoCorrente.TipoDocumento == "IMP" ||
                DocumentoMagazzinoCorrente.TipoDocumento == "ORD" ||
                DocumentoMagazzinoCorrente.TipoDocumentoStampa == "DDT" ||
                DocumentoMagazzinoCorrente.TipoDocumentoStampa == "FV" ||
                DocumentoMagazzinoCorrente.TipoDocumentoStampa == "FA" )
            {

                ListaReferenti = GestioneAnagraficaProvider.GetListaReferenti(CliforCorrente.IdAnagrafica);
                if (ListaReferenti != null && ListaReferenti.Count() != 0)
                {
                    swctrReferente = false;

                    // A referent stored on the document is selected again (null if it is not in
                    // the list). Otherwise the first referent flagged for unloading goods is
                    // chosen and its id is written into the document.
                    if (ItemCorrente.IdReferente.HasValue)
                    {
                        ItemReferente = ListaReferenti.FirstOrDefault(x => x.Id == ItemCorrente.IdReferente!.Value);
                    }
                    else
                    {
                        ItemReferente = ListaReferenti.FirstOrDefault(x => x.swReferenteScaricoMerce == true);
                        if (ItemReferente != null)
                            ItemCorrente.IdReferente = ItemReferente.Id;
                    }

                    // The combo boxes are filled only for new documents with a view. Order-like
                    // types PR, IMP and ORD are matched first and use cbopoiReferente; other types
                    // use cboReferente only when the print type is DDT, FV or FA.
                    if (swModifica == false && UCMM != null)
                    {
                        switch (DocumentoMagazzinoCorrente.TipoDocumento)
                        {
                            case "PR":
                            case "IMP":
                            case "ORD":
                                UCMM.cbopoiReferente.ItemsSource = ListaReferenti;
                                UCMM.cbopoiReferente.SelectedItem = ItemReferente;
                                break;
                            default:
                                switch (DocumentoMagazzinoCorrente.TipoDocumentoStampa)
                                {
                                    case "DDT":
                                    case "FV":
                                    case "FA":
                                        UCMM.cboReferente.ItemsSource = ListaReferenti;
                                        UCMM.cboReferente.SelectedItem = ItemReferente;
                                        break;
                                }
                                break;
                        }
                    }

                    swctrReferente = true;
                    swReferenteVisibile = Visibility.Visible; ;
                }
            }

            if (UCMM != null)
            {
                // The notes button appears only when the customer has a notice text for issuing
                // documents.
                if (String.IsNullOrEmpty(CliforCorrente.AvvisoEmissioneDocumenti))
                    UCMM.btnNote.Visibility = Visibility.Hidden;
                else
                    UCMM.btnNote.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Deletes the current document. Along the way it rolls back its numbering counters,
        /// removes its linked collection entry, accounting and attached documents, and closes the
        /// page; each No, refused password or failed delete stops it early.
        /// </summary>
        public void Cancella()
        {
            // An unsaved document (Id 0) is not deleted: after confirmation the page is just
            // closed.
            if (ItemCorrente.Id == 0)
            {
                if (MessageBox.Show("Confermi l'uscita dal documento?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                {
                    UCMM.cboDocmag.Focus();
                    return;
                }

                Libreria.InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);

                ChiudiPageGestione();
                return;
            }
            // Documents already linked to a deferred invoice are refused before any confirmation
            // is asked.
            if (!ItemCorrente.IdFatturaDifferita.IsNullOrZero())
            {
                MessageBox.Show("Documento non cancellabile. Collegato a fattura differita", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                UCMM.cboDocmag.Focus();
                return;
            }

            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                UCMM.cboDocmag.Focus();
                return;
            }

            // The password dialog is skipped in debug mode; closing it without a result counts as
            // refusal.
            if (!Libreria.InfoGlobali.ModalitaDebug && DocumentoMagazzinoCorrente.swPasswordCancellazione == true)
            {
                GestioneAnagrafica.WPFInputPassword fin = new GestioneAnagrafica.WPFInputPassword("", "RD");
                fin.ShowDialog();
                if (fin.DialogResult == null || fin.DialogResult == false)
                    return;
            }

            // Starts true, so the open item is deleted unless one of the checks below clears it.
            Boolean swCancellaPartita = true;

            // The open item is kept when something has already been paid or when bills are linked
            // to it, unless the document has bridator own collection entry.
            if (CausaleCorrente.GestionePartite == "C" && TipiPagamentiCorrente != null)
            {
                if (PartitaAperta.Srenrilor != 0 && ItemCorrente.IdPrimaNotaIncassoPagamento.IsNullOrZero())
                {
                    MessageBox.Show("ATTENZIONE!! Risultano movimenti legati alla partita ,la partita non verrà cancellata!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    swCancellaPartita = false;
                }
                // The payment type must be in ListaTipiEffetti, or First throws. Bills are checked
                // only for payment subtype "E" on an open item of type "C".
                if (ListaTipiEffetti.First(x => x.Id == TipiPagamentiCorrente.IdTabTipoPagamento).Sottotipo == "E" && PartitaAperta.Tipo == "C")
                {
                    if (!LibreriaMagazzino.Effetti.ctrEffetti(PartitaAperta) && ItemCorrente.IdPrimaNotaIncassoPagamento.IsNullOrZero())
                    {
                        MessageBox.Show("ATTENZIONE!! Risultano effetti legati alla partita ,la partita non verrà cancellata!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        swCancellaPartita = false;
                    }
                }
            }

            // The document's link to the entry is cleared and saved before the entry itself is
            // deleted.
            if (!ItemCorrente.IdPrimaNotaIncassoPagamento.IsNullOrZero())
            {
                Int32 idprima = ItemCorrente.IdPrimaNotaIncassoPagamento!.Value;
                ItemCorrente.IdPrimaNotaIncassoPagamento = null;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                LibreriaContabilita.MovimentiContabili.CancellaPN(idprima, false, 0, 0, null);
            }

            // Counters are rolled back unless numbering type is "M". The alternative numerator's
            // code is used when one is set, and the extracted number is truncated to Int32.
            if (DocumentoMagazzinoCorrente.TipoNumerazione != "M")
            {
                String CodiceDestinazioneNumerazione = DocumentoMagazzinoCorrente.NumeratoreAlternativo == null ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;
                Double numeroesteso = LibreriaMagazzino.VarieMagazzino.EstraiNumero(ItemCorrente.NumeroDocumento);

                if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" ||
                    DocumentoMagazzinoCorrente.swNumerazioneGiornaliera == true)
                {
                    // Daily numbering uses the day of the year as bridator period. Example: 1 February
                    // gives 32. Other numbering uses period 0 for the whole year.
                    Int32 giorno = ItemCorrente.DataDocumento.DayOfYear;

                    Libreria.Varie.ScalaNumerazione("DOCMAGU", AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, giorno, CodiceDestinazioneNumerazione, (Int32)numeroesteso);
                }
                else
                {
                    // Other numbering rolls back the yearly "DOCMAG" counter.
                    Libreria.Varie.ScalaNumerazione("DOCMAG", AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, 0, CodiceDestinazioneNumerazione, (Int32)numeroesteso);
                }
            }
            // A nonzero module number is rolled back in bridator own yearly counter.
            if (!ItemCorrente.fitoNumeroModulo.IsNullOrZero())
                Libreria.Varie.ScalaNumerazione("FITO", AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, 0, "", ItemCorrente.fitoNumeroModulo.Value);

            // A false result stops here, before logging, accounting removal and closing the page;
            // the counter rollback and the collection entry removal above have already been done.
            if (!provider.CancellaMovimento(ItemCorrente, swCancellaPartita, PartitaAperta))
                return;

            Libreria.Varie.RegistraLogOperazione("MovimentiMagazzino", "Cancellato documento " + DocumentoMagazzinoCorrente.Codice + "-" + ItemCorrente.DataDocumento.ToShortDateString() + "-" + ItemCorrente.NumeroDocumento);
            // Accounting removal and the deletion of documents stored under kind "MM" follow only
            // a successful delete.
            CancellaContabilizzazione();
            GestioneAnagrafica.Varie.CancellaDocumenti("MM", ItemCorrente.Id);

            ChiudiPageGestione();
            return;
        }

        /// <summary>
        /// Saves the header and the document-type checks, then refreshes the snapshot and the
        /// article panel. Without a document type nothing happens.
        /// </summary>
        internal void SalvaTestata()    //solo dati testata
        {
            if (DocumentoMagazzinoCorrente == null)
                return;

            // The grid switches and the article checks are set before saving, so SalvaMovimento
            // sees them.
            ImpostaswGrd("D");
            ctrDocmagArticoli();

            if (!SalvaMovimento())
                return;

            // The panel is drawn only after a new document is first saved; NuovoItem is cleared
            // below, so this happens once.
            if (NuovoItem)
                DisegnaPannello();

            // The snapshot is taken again only after a successful save, so it matches what was
            // stored.
            ItemCorrentePrecedente = ItemCorrente.Clone() as LibreriaMagazzino.Model.Movimentimagazzino;

            NuovoItem = false;

            PannelloArticoli();
            VisualizzaTipoRigo();
        }
    }
}
