/*
 * Handles the editing, saving and querying side of warehouse movements for one view model, working
 * on shared state: the current movement (ItemCorrente), its document type
 * (DocumentoMagazzinoCorrente), the article line being processed (ItemArticoloCorrente) and a set
 * of filter properties. Applying a document type pushes it onto the header, the numbering series
 * and the article lines. Saving validates the header by request type, may move article lines to a
 * new deposit, persists the movement, and may create a related register record. On the query side,
 * the code sets up filter controls, loads destinations, builds totals by document type, user and
 * subaccount, and opens article, order/commitment and app-movement pages or dialogs. Every page
 * opened through InfoPage.VediPage is closed by an exit method that calls InfoPage.EsciPage and
 * then LeggiMovimenti to refresh the list.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Data;
using Microsoft.Data.SqlClient;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.LettureScritture;
using MovimentiMagazzino.Model;
using Controlli;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita.DataAccess;
       
namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM:ZENRELORModel
    {
        /// <summary>
        /// Applies the selected document type to the header, sets bridator numbering series, and carries
        /// the type over to the item lines so their totals can be recalculated.
        /// </summary>
        private void ctrDocmagArticoli()
        {
            // The change is logged only when the header already had a document type and it differs
            // from the new one, so a new movement with a null or 0 type is not logged.
            if (!ItemCorrente.IdDocumentiMagazzino.IsNullOrZero() && ItemCorrente.IdDocumentiMagazzino != DocumentoMagazzinoCorrente.Id)
            {
                Varie.RegistraLogOperazione("MovimentiMagazzino", "Cambio tipo documento " + ListaDocumentiMagazzino.First(x => x.Id == ItemCorrente.IdDocumentiMagazzino).Codice + "-" + ItemCorrente.DataDocumento.ToShortDateString() + "-" + ItemCorrente.NumeroDocumento + "-" + DocumentoMagazzinoCorrente.Codice);
            }
            ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
            // The numbering series is the alternative numerator when it is set and non-zero,
            // otherwise the document type's own id. For example, NumeratoreAlternativo 5 gives 5,
            // while null or 0 gives DocumentoMagazzinoCorrente.Id.
            if (!DocumentoMagazzinoCorrente.NumeratoreAlternativo.IsNullOrZero())
            {
                ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
            }
            else
            {
                ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;
            }
            // Each line in turn becomes ItemArticoloCorrente, so when the loop ends that property
            // holds the last line of the list.
            if (ItemCorrente.ListaMovimentiArticoli != null)
            {
                foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                {
                    ItemArticoloCorrente = item;
                    // A line without an article id keeps an empty Articoli instance, and that
                    // instance is what the totals calculation receives.
                    Articoli articolo = new Articoli();
                    if (!item.IdArticolo.IsNullOrZero())
                    {
                        articolo = ArchiviProvider.GetArticolo(item.IdArticolo.Value);
                    }
                    // Only lines that already carry a document type different from the header's
                    // are updated and recalculated. Lines with a null or 0 type are left as they
                    // are and not recalculated.
                    if (!ItemArticoloCorrente.IdDocumentoMagazzino.IsNullOrZero() && ItemArticoloCorrente.IdDocumentoMagazzino != ItemCorrente.IdDocumentiMagazzino)
                    {
                        ItemArticoloCorrente.IdDocumentoMagazzino = ItemCorrente.IdDocumentiMagazzino;
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, articolo, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, false, false, false, false, false, false, DGMagazzino);
                    }
                }
            }
        }

        /// <summary>
        /// Returns false after showing a message and focusing the missing field whenever a required
        /// field is empty. Otherwise it saves the movement and returns true.
        /// </summary>
        private bool SalvaMovimento()
        {
            int idmov;
            // C documents require a customer, plus a deposit when EsistenzaQuantita is non-null or
            // the type is IMP. F documents require a supplier, plus a deposit for ORD. D documents
            // require a linked deposit only when the document type has a linked document. Any
            // other request type skips all checks.
            switch (DocumentoMagazzinoCorrente.TipoRichiesta)
            {
                case "C":
                    if (ItemCorrente.IdClifor == null)
                    {
                        VisualizzaMessaggio("Cliente obbligatorio", "T", "E");
                        UCMM.cboclifor.Focus();
                        return false;
                    }
                    // Here any non-null EsistenzaQuantita, even an empty string, makes the deposit
                    // required. The deposit-change test further down instead ignores an empty
                    // value.
                    if (DocumentoMagazzinoCorrente.EsistenzaQuantita != null && ItemCorrente.IdDeposito == null)
                    {
                        VisualizzaMessaggio("Deposito obbligatorio", "T", "E");
                        UCMM.cmbDeposito.Focus();
                        return false;
                    }
                    if (DocumentoMagazzinoCorrente.TipoDocumento == "IMP" && ItemCorrente.IdDeposito == null)
                    {
                        VisualizzaMessaggio("Deposito obbligatorio", "T", "E");
                        UCMM.cmbDeposito.Focus();
                        return false;
                    }
                    break;
                case "F":
                    if (ItemCorrente.IdClifor == null)
                    {
                        VisualizzaMessaggio("Fornitore obbligatorio", "T", "E");
                        UCMM.cboclifor.Focus();
                        return false;
                    }
                    if (DocumentoMagazzinoCorrente.TipoDocumento == "ORD" && ItemCorrente.IdDeposito == null)
                    {
                        VisualizzaMessaggio("Deposito obbligatorio", "T", "E");
                        UCMM.cmbDeposito.Focus();
                        return false;
                    }
                    break;
                case "D":
                    if (!DocumentoMagazzinoCorrente.DocumentoCollegato.IsNullOrZero() && ItemCorrente.IdDepositoCollegato.IsNullOrZero())
                    {
                        VisualizzaMessaggio("Deposito collegato obbligatorio", "T", "E");
                        UCMM.cmbDepositoCollegato.Focus();
                        return false;
                    }
                    break;

            }
            // The deposit of the article lines is cascaded only when the old and new header
            // deposits are both set and differ, and the document type moves quantities. This
            // happens before AggiornaMovimento, so the lines are moved before the header is saved.
            if (!ItemCorrentePrecedente.IdDeposito.IsNullOrZero() && !ItemCorrente.IdDeposito.IsNullOrZero() && ItemCorrente.IdDeposito != ItemCorrentePrecedente.IdDeposito && !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita))
            {
                MessageBox.Show("Deposito modificato. Cambio deposito su movimenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                CambioDepositoArticoli();
            }
            // The id is captured before AggiornaMovimento because a new movement still has id 0
            // here and is given bridator real id by the save. The id 0 test below then locks only rows
            // that were just created.
            idmov = ItemCorrente.Id;

            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, NuovoItem);
            // The register record is handled only for documents tied to a cash register and for a
            // Sezionale other than 99. It is read with the id as it stands after the save. A new
            // record is written only when none exists, so saving again keeps the existing one.
            if (ItemCorrente.Sezionale != 99 && !DocumentoMagazzinoCorrente.IdRegistratoreCassa.IsNullOrZero())
            {
                DatiRT = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("M", ItemCorrente.Id);
                if (DatiRT == null)
                {
                    DatiRT = new datirt();
                    DatiRT.Provenienza = "M";
                    DatiRT.IdProvenienza = ItemCorrente.Id;
                    DatiRT.DataOraStampa = DateTime.Now;
                    DatiRT.swStampaPdf = false;
                    LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(DatiRT);
                }
            }
            if (idmov == 0)
                Lock.LockTable("Movmag", ItemCorrente.Id);
            return true;
        }

        /// <summary>
        /// Each line whose deposit differs from the header's is written through AggiornaArticolo
        /// with the header deposit. LetturaArticoli then reloads the list so it shows the saved
        /// lines.
        /// </summary>
        private void CambioDepositoArticoli()
        {
            if (ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                {
                    // Changes are made on the result of Clone rather than on the list element, and
                    // they reach the list only through the save and the reload that follows.
                    ItemArticoloCorrente = (item as ZENRELORModel).Clone() as Movimentimagazzinoarticoli;
                    // Lines with no deposit are skipped, so they stay without one.
                    if (ItemArticoloCorrente.IdDeposito != null && (ItemCorrente.IdDeposito != ItemArticoloCorrente.IdDeposito))
                    {
                        ItemArticoloCorrente.IdDeposito = ItemCorrente.IdDeposito;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, false, DGMagazzino);
                    }
                }
                LetturaArticoli();
            }
        }

        /// <summary>
        /// Destination controls are hidden and the destination list and filter are reset first.
        /// They become visible again only for the C, F and CF request types.
        /// </summary>
        internal void FiltroTipoRichiesta()
        {
            UCMF.lblDestinazione.Visibility = Visibility.Hidden;
            UCMF.cboDestinazione.Visibility = Visibility.Hidden;
            ListaDestinazioni = new ObservableCollection<MovimentiMagazzino.Model.Clifordestinazioni>();
            DestinazioneCorrenteFiltro = new MovimentiMagazzino.Model.Clifordestinazioni();
            DestinazioneCorrenteFiltro.AnagraficaDestinazione = new GestioneAnagrafica.Model.Anagrafica();
            // C, F and CF enable the customer/supplier filter and clear the deposit filter. D does
            // the opposite. Any other value disables both controls and clears both filters.
            switch (tiporichiestafiltro)
            {
                case "C":
                case "F":
                case "CF":
                    UCMF.cboClifor.IsEnabled = true;
                    UCMF.cmbDeposito.IsEnabled = false;
                    IdDepositoFiltro = null;
                    if (tiporichiestafiltro == "C")
                    {
                        UCMF.lblClifor.Content = "Cliente";
                        UCMF.lblDestinazione.Visibility = Visibility.Visible;
                        UCMF.cboDestinazione.Visibility = Visibility.Visible;
                    }
                    else if (tiporichiestafiltro == "F")
                    {
                        UCMF.lblClifor.Content = "Fornitore";
                        UCMF.lblDestinazione.Visibility = Visibility.Visible;
                        UCMF.cboDestinazione.Visibility = Visibility.Visible;
                    }
                    else if (tiporichiestafiltro == "CF")
                    {
                        UCMF.lblClifor.Content = "Cli/For";
                        UCMF.lblDestinazione.Visibility = Visibility.Visible;
                        UCMF.cboDestinazione.Visibility = Visibility.Visible;
                    }
                    else
                        UCMF.lblClifor.Content = "Fornitore";
                    UCMF.cboClifor.Focus();
                    break;
                case "D":
                    UCMF.cboClifor.IsEnabled = false;
                    UCMF.cmbDeposito.IsEnabled = true;
                    IdCliforFiltro = null;
                    UCMF.lblClifor.Content = " ";
                    UCMF.cmbDeposito.Focus();
                    break;
                default:
                    UCMF.cboClifor.IsEnabled = false;
                    UCMF.cmbDeposito.IsEnabled = false;
                    IdDepositoFiltro = null;
                    IdCliforFiltro = null;
                    UCMF.lblClifor.Content = " ";
                    break;
            }
        }
        /// <summary>
        /// Destinations are reloaded only when the customer/supplier filter differs from the value
        /// seen on the previous call, which is tracked in IdCliforPrecedente. A cleared filter
        /// leaves an empty list bound to the combo box.
        /// </summary>
        internal void LeggiDestinazioneFiltri()
        {
            if (IdCliforPrecedente != IdCliforFiltro)
            {
                IdCliforPrecedente = IdCliforFiltro;
                ListaDestinazioni = new ObservableCollection<MovimentiMagazzino.Model.Clifordestinazioni>();
                if (!idcliforfiltro.IsNullOrZero())
                {
                    ListaDestinazioni = provider.GetDestinazioni(idcliforfiltro.Value);
                    DestinazioneCorrenteFiltro = new MovimentiMagazzino.Model.Clifordestinazioni();
                    DestinazioneCorrenteFiltro.AnagraficaDestinazione = new GestioneAnagrafica.Model.Anagrafica();
                }
                UCMF.cboDestinazione.ItemsSource = ListaDestinazioni;
            }
        }

        /// <summary>
        /// The navigation buttons stay disabled while the totals are built, and they are enabled
        /// again once the totals page has been shown.
        /// </summary>
        internal void VisualizzaTotali()
        {
            UCM.btnNuovo.IsEnabled = false;
            UCM.btnVisualizza.IsEnabled = false;
            UCM.btnVaia.IsEnabled = false;
            UCM.btnTotali.IsEnabled = false;
            UCM.btnEsci.IsEnabled = false;
            ListaTotaliCausale = new ObservableCollection<TotaliCausale>();
            ListaTotaliSottoconti = new ObservableCollection<TotaliSottoconti>();
            ListaTotaliDocumenti = new ObservableCollection<TotaliUtentiDocumenti>();
            foreach (var item in ElencoMovimentiMagazzino)
            {
                TotaliCausale sttc = new TotaliCausale();
                var docmag = ListaDocumentiMagazzino.First(x => x.Id == item.IdDocumentoMagazzino);

                // The sign is -1 for supplier documents that decrease quantity and for customer
                // documents that increase it, and +1 otherwise. For example, an F document with
                // "-" and a TotaleImponibile of 100 adds -100 to its group.
                int coef = 1;
                if (docmag.EsistenzaQuantita == "-" && docmag.TipoRichiesta == "F")
                    coef = -1;
                if (docmag.EsistenzaQuantita == "+" && docmag.TipoRichiesta == "C")
                    coef = -1;
                // Totals are grouped per document type. Each movement adds one to bridator count and
                // bridator signed taxable amount.
                sttc = ListaTotaliCausale.FirstOrDefault(x => x.IdCausale == item.IdDocumentoMagazzino);
                if (sttc == null)
                {
                    sttc = new TotaliCausale();
                    sttc.IdCausale = item.IdDocumentoMagazzino;
                    sttc.Causale = docmag.Codice;
                    sttc.DescrizioneCausale = docmag.Descrizione;
                    ListaTotaliCausale.Add(sttc);
                }
                sttc.NrDoc++;
                sttc.TotaleCausale += item.TotaleImponibile*coef;


                // The full movement is read again for every row, because the account lines used
                // for the subaccount totals come from it. That means one read per listed movement.
                var itemmm = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(item.Id);
                
                // Each movement counts once in NrDocumenti for the user who created it and once in
                // NrDocumentiModifica for the user who last modified it. For example, created by A
                // and modified by B adds 1 to A's row and 1 to B's row for that document code. The
                // same user adds to both counters of one row.
                var sttd = ListaTotaliDocumenti.FirstOrDefault(x => x.Utente == item.Utente && x.Documento == docmag.Codice);
                if (sttd == null)
                {
                    sttd = new TotaliUtentiDocumenti();
                    sttd.Utente = item.Utente;
                    sttd.Documento = docmag.Codice;
                    ListaTotaliDocumenti.Add(sttd);
                }
                sttd.NrDocumenti++;
                sttd = ListaTotaliDocumenti.FirstOrDefault(x => x.Utente == item.UtenteModifica && x.Documento == docmag.Codice);
                if (sttd == null)
                {
                    sttd = new TotaliUtentiDocumenti();
                    sttd.Utente = item.UtenteModifica;
                    sttd.Documento = docmag.Codice;
                    ListaTotaliDocumenti.Add(sttd);
                }
                sttd.NrDocumentiModifica++;
                // Account lines without a subaccount are skipped. A new subaccount group is
                // created only when the subaccount is found in ListaSottoconti.
                foreach (var itemc in itemmm.ListaMovimentiConti)
                {
                    if (!itemc.IdSottoconto.IsNullOrZero())
                    {
                        
                        TotaliSottoconti sttsc = new TotaliSottoconti();
                        sttsc = ListaTotaliSottoconti.FirstOrDefault(x => x.IdSottoconto == itemc.IdSottoconto);
                        if (sttsc == null && ListaSottoconti.FirstOrDefault(x=> x.Id == itemc.IdSottoconto) != null)
                        {
                            sttsc = new TotaliSottoconti();
                            sttsc.IdSottoconto = itemc.IdSottoconto.Value;
                            sttsc.Sottoconto = ListaSottoconti.First(x => x.Id == itemc.IdSottoconto).Codice;
                            sttsc.DescrizioneSottoconto = ListaSottoconti.First(x => x.Id == itemc.IdSottoconto).Descrizione;
                            ListaTotaliSottoconti.Add(sttsc);
                        }
                        // The account amount gets the same sign as its movement, so subaccount
                        // totals follow the same rule as the document type totals.
                        sttsc.TotaleSottoconto = (FunzioniNumeriche.AggiungiValore(sttsc.TotaleSottoconto, itemc.Imponibile*coef)).Value;
                    }
                }
            }
            // The user/document totals are rebuilt as a new collection sorted by user and then by
            // document code. The grand totals are the sums of the group totals.
            ListaTotaliDocumenti = new ObservableCollection<TotaliUtentiDocumenti>(ListaTotaliDocumenti.OrderBy(x => x.Utente).ThenBy(o => o.Documento));
            Totali = new MovimentiMagazzino.Model.Totali();
            Totali.TotaleCausale = ListaTotaliCausale.Sum(x => x.TotaleCausale);
            Totali.TotaleSottoconto = ListaTotaliSottoconti.Sum(x => x.TotaleSottoconto);
            InfoPage.VediPage<UCMovimentiMagazzinoTotali>(ListaUC, this);
            UCM.btnNuovo.IsEnabled = true;
            UCM.btnVisualizza.IsEnabled = true;
            UCM.btnVaia.IsEnabled = true;
            UCM.btnTotali.IsEnabled = true;
            UCM.btnEsci.IsEnabled = true;
        }
        internal void EsciPageTotali()
        {
            InfoPage.EsciPage(ListaUC);
            LeggiMovimenti();
        }
        internal void VisualizzaSaldo()
        {
            var gv = (GridView)UCM.lstMovimenti.View;
            var gvc = new GridViewColumn();
            // The Saldo column is shown 60 wide only when module 2 is active today. Otherwise bridator
            // width is 0, so it is hidden but still present.
            gvc = gv.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString()=="Saldo");
            if (Varie.controlloattivazionemodulo(2, DateTime.Today) == true)
                gvc.Width = 60;
            else
                gvc.Width = 0;
        }
        /// <summary>
        /// swArticoloMovimento is false while this article page is open, null while the
        /// orders/commitments page is open, and true again after either page is closed.
        /// </summary>
        internal void MovimentazioneArticolo()
        {
            swArticoloMovimento = false;
            DepositoMovimenti = null;
            // A new search control clears any article chosen earlier and hides its add button.
            Cra = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
            Cra.VisibilitaAggiungi = System.Windows.Visibility.Hidden;
            InfoPage.VediPage<UCMovimentiMagazzinoArticoli>(ListaUC, this);
        }
        internal void EsciPageArticolo()
        {
            swArticoloMovimento = true;
            InfoPage.EsciPage(ListaUC);
            LeggiMovimenti();
        }

        internal void LeggiMovimentiArticolo()
        {
            // Zero number bounds become the open range 1 to 9999999999, so an unset range does not
            // filter by number.
            if (DalNumeroFiltro == 0)
                DalNumeroFiltro = 1;
            if (AlNumeroFiltro == 0)
                AlNumeroFiltro = 9999999999;
            // A null destination filter is replaced by an empty one so that its Id can be passed
            // to the query.
            if (DestinazioneCorrenteFiltro == null)
                DestinazioneCorrenteFiltro = new MovimentiMagazzino.Model.Clifordestinazioni();
            ListaGiacenzeArticolo=new ObservableCollection<Model.Giacenzaarticolo>();
            ElencoMovimentiArticolo = provider.GetListaMovimentiArticolo(DallaDataFiltro, AllaDataFiltro, MovimentoSezionale, IdDocumentoMagazzinoFiltro, TipoRichiestaFiltro, IdCliforFiltro, IdDepositoFiltro, TipoDocumentoFiltro, DocumentiSospesiFiltro, Cra.IdArticolo.ToInt(), IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro, DalNumeroFiltro, AlNumeroFiltro,TipoEvasioneFiltro, DestinazioneCorrenteFiltro.Id, swSplitPayment, swNonFatturare, swGiaFatturato);
            // Stock is read only when both an article and a start date are set, for the year of
            // the start date. DepositoMovimenti then stays null without them, becomes an empty
            // string when no stock rows exist, and otherwise takes the first row's deposit.
            if (!Cra.IdArticolo.IsNullOrZero() && !DallaDataFiltro.IsNullOrZero())
            {
                ListaGiacenzeArticolo = provider.LeggiGiacenze(Cra.IdArticolo.Value, DallaDataFiltro.Value.Year);
                DepositoMovimenti = string.Empty;
                if (ListaGiacenzeArticolo != null && ListaGiacenzeArticolo.Count()>0)
                    DepositoMovimenti = ListaGiacenzeArticolo.First().Deposito;
            }
        }
        internal void MovimentazioneArticoloOI()
        {
            swArticoloMovimento = null;
            Cra = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
            Cra.VisibilitaAggiungi = System.Windows.Visibility.Hidden;
            InfoPage.VediPage<UCMovimentiMagazzinoArticoloOrdiniImpegni>(ListaUC, this);
        }
        internal void EsciPageArticoloOrdiniImpegni()
        {
            swArticoloMovimento = true;
            InfoPage.EsciPage(ListaUC);
            LeggiMovimenti();
        }
        /// <summary>
        /// This mirrors the main filter setup without labels or destinations. Here CF falls into
        /// the default case, which disables and clears both filters.
        /// </summary>
        internal void FiltroTipoRichiestaArticoloOI()
        {
            switch (TipoRichiestaFiltro)
            {
                case "C":
                case "F":
                    UCMAOI.cboClifor.IsEnabled = true;
                    UCMAOI.cmbDeposito.IsEnabled = false;
                    IdDepositoFiltro = null;
                    break;
                case "D":
                    UCMAOI.cboClifor.IsEnabled = false;
                    UCMAOI.cmbDeposito.IsEnabled = true;
                    IdCliforFiltro = null;
                    break;
                default:
                    UCMAOI.cboClifor.IsEnabled = false;
                    UCMAOI.cmbDeposito.IsEnabled = false;
                    IdDepositoFiltro = null;
                    IdCliforFiltro = null;
                    break;
            }
        }

        /// <summary>
        /// Uses the same base filters as the article movements query but without a number range,
        /// destination or flag filters. The evasion type is passed in a different position.
        /// </summary>
        internal void LeggiMovimentiArticoloOI()
        {
            ElencoMovimentiArticolo = provider.GetListaMovimentiArticoloOrdiniImpegni(DallaDataFiltro, AllaDataFiltro, MovimentoSezionale, IdDocumentoMagazzinoFiltro, TipoRichiestaFiltro, TipoEvasioneFiltro, IdCliforFiltro, IdDepositoFiltro, Cra.IdArticolo.ToInt(), IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro);
        }

        /// <summary>
        /// The document type is mapped to an app movement code. For C documents, DDT, CO, FT, PR,
        /// AF and DDTC give V and IMP gives I. For F documents, DDT and FT give C and ORD gives O.
        /// Any D document gives R. All other combinations query with an empty string.
        /// </summary>
        internal void MovimentiApp()
        {
            string Tipodoc = string.Empty;
            if(DocumentoMagazzinoCorrente.TipoRichiesta=="C")
            {
                if(DocumentoMagazzinoCorrente.TipoDocumento=="DDT" || DocumentoMagazzinoCorrente.TipoDocumento == "CO" || DocumentoMagazzinoCorrente.TipoDocumento == "FT" || DocumentoMagazzinoCorrente.TipoDocumento == "PR" || DocumentoMagazzinoCorrente.TipoDocumento == "AF" || DocumentoMagazzinoCorrente.TipoDocumento == "DDTC")
                    Tipodoc = "V";
                if (DocumentoMagazzinoCorrente.TipoDocumento == "IMP")
                    Tipodoc = "I";
            }
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "F")
            {
                if (DocumentoMagazzinoCorrente.TipoDocumento == "DDT" || DocumentoMagazzinoCorrente.TipoDocumento == "FT")
                    Tipodoc = "C";
                if(DocumentoMagazzinoCorrente.TipoDocumento == "ORD")
                    Tipodoc = "O";
            }
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "D")
            {
                Tipodoc = "R";
            }
            ListaMovimentiApp = provider.Leggimovimentiapp(Tipodoc, false);
            // When the query returns no movements, a message is shown and no dialog is opened.
            if(ListaMovimentiApp.Count()==0)
            {
                MessageBox.Show("Nessun movimento presente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            WPFMovimentiMagazzinoMovimentiApp w = new WPFMovimentiMagazzinoMovimentiApp(this);
            // Only a null dialog result stops the flow. Both true and false go on to the articles
            // dialog, which works on the same view model.
            MovimentoApp = w.ShowDialog();
            if (MovimentoApp == null)
                return;
            WPFMovimentiMagazzinoMovimentiAppArticoli wa = new WPFMovimentiMagazzinoMovimentiAppArticoli(this);
            wa.ShowDialog();
        }
    }
}
