/*
 * Loads and refreshes the warehouse movements list and its lookup tables, and drives the commands
 * that add, find, duplicate and open a movement or mark it as signed. The list query runs on a
 * BackgroundWorker using the many filter properties of the view model, and it is sorted again when
 * the worker finishes. Commands that change a movement save it through
 * LibreriaMagazzino.MovimentiMagazzino or the provider and then call LeggiMovimenti again so the
 * grid shows the new state. ItemCorrente is the shared working movement: Aggiungi,
 * DocumentoFirmato, RicezioneDocumentoFirmato and DuplicaDocumento all replace it. Opening a
 * movement for editing always ends in ModificaMovimento.
 */
using Controlli;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using Main;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.Model.spClassi;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Threading;
using System.Windows;
using LibreriaContabilita.Model;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.DataAccess;
using Libreria.PartiteAperte;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : Libreria.ZENRELORModel
    {
        #region Movimenti
        /// <summary>
        /// Cicla la query in background
        /// </summary>
        public void LeggiMovimenti()
        {
            // The worker is started before the pending-items check below, so the list query runs
            // while that check and its message box run on the calling thread; LeggiMovimenti
            // returns before the list is filled.
            var bw = new BackgroundWorker();
            bw.DoWork += InizioVisualizzazioneMov;
            bw.RunWorkerCompleted += FineVisualizzazioneMov;
            bw.RunWorkerAsync();

            // Each ContaApp row carries a type code and a count; rows whose code is not one of the
            // six handled below add nothing to the message.
            ObservableCollection<ContaApp> ListaApp = provider.Listamovimentiapp();
            if (ListaApp.Count() != 0)
            {
                // Each matching row appends its own segment. For rows R=3 and O=1 the text becomes
                // "Vi sono  - nr. 3 richieste - nr. 1 ordini  non ancora gestiti", with the
                // doubled spaces coming from the literals.
                string an = "Vi sono ";
                foreach (ContaApp rigo in ListaApp)
                {
                    switch (rigo.Tipo)
                    {
                        case "R":
                            an = an + " - nr. " + rigo.Numeri.ToString() + " richieste";
                            break;
                        case "T":
                            an = an + " - nr. " + rigo.Numeri.ToString() + " Trasferimenti";
                            break;
                        case "I":
                            an = an + " - nr. " + rigo.Numeri.ToString() + " impegni ";
                            break;
                        case "O":
                            an = an + " - nr. " + rigo.Numeri.ToString() + " ordini ";
                            break;
                        case "C":
                            an = an + " - nr. " + rigo.Numeri.ToString() + " carichi ";
                            break;
                        case "S":
                            an = an + " - nr. " + rigo.Numeri.ToString() + " scarichi ";
                            break;
                    }

                }
                an = an + " non ancora gestiti";
                _ =MessageBox.Show(an, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
            
        }

        /// <summary>
        /// Esegue la query
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void InizioVisualizzazioneMov(object sender, DoWorkEventArgs e)
        {
            // Zero number filters are widened to the range 1 to 9999999999, so an empty number
            // range matches every number rather than none.
            if (DalNumeroFiltro == 0) DalNumeroFiltro = 1;
            if (AlNumeroFiltro == 0) AlNumeroFiltro = 9999999999;

            // A missing destination is replaced by an empty Clifordestinazioni so that
            // DestinazioneCorrenteFiltro.Id can be read in the query call without a null check.
            if (DestinazioneCorrenteFiltro == null) DestinazioneCorrenteFiltro = new Model.Clifordestinazioni();

            ElencoMovimentiMagazzino = provider.GetListaMovimentiMagazzino(DallaDataFiltro, AllaDataFiltro, DalNumeroFiltro, AlNumeroFiltro, MovimentoSezionale, IdDocumentoMagazzinoFiltro, TipoRichiestaFiltro, IdCliforFiltro, IdDepositoFiltro, TipoDocumentoFiltro, TipoEvasioneFiltro, DocumentiSospesiFiltro, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro, DestinazioneCorrenteFiltro.Id, swSplitPayment, swNonFatturare, swGiaFatturato, DescrizioneRigo, swFeNoninviate, ListaTipoDocumenti);
            // The list returned by the query is passed through LockMovimenti and replaced by its
            // result before any further filtering.
            ElencoMovimentiMagazzino = provider.LockMovimenti(ElencoMovimentiMagazzino);

            // With swDocumentiFirmati set, only DDT or FT documents with TipoRichiesta "C" whose
            // signed-copy flag is false or null remain, so the grid lists documents still waiting
            // for a signed copy.
            if (swDocumentiFirmati)
            {
                ElencoMovimentiMagazzino = new ObservableCollection<ListaMovimentimagazzino>(ElencoMovimentiMagazzino.Where(x => (x.swCopiaDocumentoFirmata == false || x.swCopiaDocumentoFirmata == null) && ((x.TipoDocumento == "DDT" || x.TipoDocumento == "FT") && x.TipoRichiesta == "C")));
            }
        }

        private void FineVisualizzazioneMov(object sender, RunWorkerCompletedEventArgs e)
        {
            // An exception thrown in InizioVisualizzazioneMov is rethrown here rather than being
            // lost by the worker; in that case the sorting below is skipped.
            if (e.Error != null) throw e.Error;
            // The grid is sorted again only when a sort column has been chosen, so the last sort
            // survives each reload.
            if (!string.IsNullOrEmpty(ColonnaOrdinamento)) UCM.lstMovimenti.Ordina(ColonnaOrdinamento, TipoOrdinamento);
        }

        #endregion


        
        /// <summary>
        /// Carica le tabelle pubbliche
        /// </summary>
        internal void LetturaTabelle()
        {
            // Each lookup list is replaced by a fresh read; the later calls only depend on
            // AziendaCorrente for the clients and suppliers list.
            ListaDepositi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();
            ListaCodiciIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva();
            ListaCondizioniPagamento = LibreriaMagazzino.DataAccess.ArchiviProvider.GetCondizioniPagamento();
            ListaPortoSpedizioni = provider.GetPortoSpedizioni();
            ListaDocumentiMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();
            ListaUnitaMisure = LibreriaMagazzino.DataAccess.ArchiviProvider.GetUnitaMisure();
            ListaClientiFornitori = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(Libreria.FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
            ListaListiniVendita = provider.GetListiniVendita();
            ListaAgenti = provider.GetAgenti();
            ListaLineaVenditaAcquisti = LibreriaMagazzino.DataAccess.ArchiviProvider.GetLinee();
            ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(null, null, "S");
            ListaNote = provider.GetAnnotazioni(3, null);
            // The notes list holds annotations of kind 3 followed by those of kind 103, in that
            // order.
            ListaNote = new ObservableCollection<Annotazioni>(ListaNote.Concat(provider.GetAnnotazioni(103, null)));
            ListaProduttori = LibreriaMagazzino.DataAccess.ArchiviProvider.GetProduttori();
            ListaCausaliTrasporto = provider.GetCausaliTrasporto();
            ListaVettori = provider.GetVettori();
            ListaTipiIncasso = provider.GetTipiIncasso();
            ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
            ListaSettoriAttivita = provider.LeggiSettoriAttivita();
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            // Cost centres are sorted by description before being stored.
            ListaCentriCosto = new ObservableCollection<Centricosto>(provider.CaricaCentriCosto().OrderBy(x => x.Descrizione));
            ListaCategoriaProvvigioni = provider.GetCategoriaProvvigioni();
            ListaGruppiMerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();

            ArticoliRicerca = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticoli();

            // When DGMagazzino blocks articles at end of use, an article stays searchable only
            // with no end date or an end date after today; an article whose end date is today is
            // already excluded.
            if (DGMagazzino.swBloccoArticoliFineUtilizzo == true)
                ArticoliRicerca = new ObservableCollection<ArticoliRicerca>(ArticoliRicerca.Where(x => x.DataFineUtilizzo == null || x.DataFineUtilizzo > DateTime.Today));
            
        }

        /// <summary>
        /// Rilettura delle tabelle a seguito di variazione sui dati;
        /// dopodichè ricarica i movimenti a video
        /// </summary>
        internal void RiletturaTabelle()
        {
            LetturaTabelle();

            // LeggiMovimenti only starts the background query, so the confirmation message below
            // can appear before the grid has been refilled.
            LeggiMovimenti();

            System.Windows.MessageBox.Show("Rilettura tabelle terminata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        /// <summary>
        /// Apre il documento in modalità modifica
        /// </summary>
        /// <param name="idmovimentomagazzino"></param>
        public void RichiamoEsterno(int idmovimentomagazzino)
        {
            // The flag is set before ModificaMovimento so that the edit page knows it was opened
            // from outside; unlike Modifica, this path does not check the record lock.
            swRichiamoEsterno = true;
            ModificaMovimento(idmovimentomagazzino);
        }

        /// <summary>
        /// Stampa la lista a video
        /// </summary>
        internal void StampaLista()
        {
            // Nothing is printed and no message is shown when the list is null or empty.
            if (ElencoMovimentiMagazzino == null || ElencoMovimentiMagazzino.Count() == 0) return;

            // The report receives a name, the current list as data and the rdlc layout file.
            ElsatixRepo vm = new(
                "MovimentiMagazzino",
                ElencoMovimentiMagazzino,
                @"ElencoMovimentiMagazzino.rdlc"
                );

            vm.Show();
        }


        #region Gestione del documento
        public void Aggiungi()
        {
            // UCMM is cleared here and read again after VediPageGestione, so the focus call at the
            // end depends on UCMM being set again by then.
            UCMM = null;

            // All validation switches are reset so checks from a previous document do not carry
            // over into the new one.
            swctrTipoDocumento = false;
            swctrDeposito = false;
            swctrClifor = false;
            swDepositoObbl = false;
            swctrDestinazione = false;
            swctrListino = false;
            swctrTippag = false;
            swctrDepositoCollegato = false;
            swctrReferente = false;

            swRicalcoloSpese = true;

            swSospeso = true;
            swArticoloMovimento = true;
            swDafatturare = false;
            swPrezziNettiIvati = false;

            NuovoItem = true;
            swNuovoMovimento = true;
            swModifica = false;
            // Both the current and the previous item start as empty movements, so comparisons
            // between them begin from a blank state.
            ItemCorrentePrecedente = new LibreriaMagazzino.Model.Movimentimagazzino();
            ItemCorrente = new LibreriaMagazzino.Model.Movimentimagazzino();
            // The new movement takes the current company, today as document and delivery date, and
            // the current sectional, and gets empty account and VAT lists so rows can be added
            // straight away.
            ItemCorrente.IdAzienda = Libreria.InfoGlobali.IdAziendaCorrente.Value;
            ItemCorrente.DataDocumento = DateTime.Today;
            ItemCorrente.DataConsegnaMerce = DateTime.Today;
            ItemCorrente.swSospeso = false;
            ItemCorrente.Sezionale = MovimentoSezionale;
            ItemCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            ItemCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
            DocumentoMagazzinoCorrente = null;
            DepositoCorrente = null;
            DepositoCollegatoCorrente = null;
            ItemClifor = null;
            DestinazioneCorrente = null;
            ListinoVenditaCorrente = null;
            TipiPagamentiCorrente = null;
            PartitaAperta = new Libreria.PartiteAperte.Partite();
            ScadenzaCorrente = new Partitescadenze();
            CausaleCorrente = new Causalicontabili();
            SezionaleCorrente = new Sezionaliiva();
            SezionaleCorrenteCEE = new Sezionaliiva();

            ListaArticoli = new ObservableCollection<ArticoliRicerca>();
            ListaScadenze = new ObservableCollection<Scadenze>();
            ListaArticoliEvadere = new ObservableCollection<ArticoliEvadere>();

            // A pending linked document preselects the document type; First throws if its id is
            // not in ListaDocumentiMagazzino. The id is then set back to 0 so only one new
            // document uses it.
            if (IdDocumentoCollegato != 0)
            {
                DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoCollegato);
                IdDocumentoCollegato = 0;
            }

            VediPageGestione();
            UCMM.cboDocmag.Focus();
        }

        internal void Vaia()
        {
            WPFMovimentiMagazzinoVaia vm = new WPFMovimentiMagazzinoVaia(this);
            vm.ShowDialog();
            // Only an explicit false result cancels; if the dialog closes with no result, the
            // search still goes ahead.
            if (vm.DialogResult.HasValue && !vm.DialogResult.Value) return;

            // Document type, date and number are all needed to identify a movement within the
            // current sectional.
            if (VaiaDocumentoMagazzino == null || VaiaDataMovimento == null || string.IsNullOrEmpty(VaiaNumeroMovimento))
            {
                System.Windows.MessageBox.Show("Dati non sufficienti per ricerca", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            var id = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(VaiaDocumentoMagazzino.Id, VaiaDataMovimento, VaiaNumeroMovimento, MovimentoSezionale);

            if (id != 0)
            {
                // A bare list entry holding only the id is built so the lookup can reuse Modifica
                // and its lock check.
                ListaMovimentimagazzino doc = new ListaMovimentimagazzino();
                doc.Id = id;
                Modifica(doc);
            }
            else System.Windows.MessageBox.Show("Movimento inesistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        // Controllo se il documento è firmato nei documenti di vendita
        internal void DocumentoFirmato()
        {
            WPFMovimentiMagazzinoVaia vm = new WPFMovimentiMagazzinoVaia(this);
            vm.ShowDialog();

            // As in Vaia, only an explicit false result stops the command.
            if (vm.DialogResult.HasValue && !vm.DialogResult.Value) return;

            if (VaiaDocumentoMagazzino == null || VaiaDataMovimento == null || string.IsNullOrEmpty(VaiaNumeroMovimento))
            {
                System.Windows.MessageBox.Show("Dati non sufficienti per ricerca", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            var id = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(VaiaDocumentoMagazzino.Id, VaiaDataMovimento, VaiaNumeroMovimento, MovimentoSezionale);

            if (id != 0)
            {
                // The full movement is reloaded into ItemCorrente, marked as having a signed copy
                // and saved, then the list is reloaded so the change shows.
                ItemCorrente = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(id);
                ItemCorrente.swCopiaDocumentoFirmata = true;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                System.Windows.MessageBox.Show("Movimento aggiornato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                LeggiMovimenti();
            }
            else System.Windows.MessageBox.Show("Movimento inesistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void RicezioneDocumentoFirmato(int? idmovmag)
        {
            // A null or zero id does nothing and shows no message.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(idmovmag))
            {
                var id = idmovmag.Value;
                ItemCorrente = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(id);

                string domanda = string.Empty;
                bool rispostaOk = true;
                // The question and the new value depend on the stored flag: false or null asks to
                // confirm receipt and sets true, while true asks to confirm not signed and sets
                // false.
                if (ItemCorrente.swCopiaDocumentoFirmata == false || ItemCorrente.swCopiaDocumentoFirmata == null)
                {
                    domanda = "Confermi ricezione documento firmato?";
                    rispostaOk = true;
                }
                else
                {
                    domanda = "Confermi documento non firmato?";
                    rispostaOk = false;
                }

                // No is the default button; answering No returns with nothing saved, although
                // ItemCorrente has already been replaced by the reloaded movement.
                if (System.Windows.MessageBox.Show(domanda, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                ItemCorrente.swCopiaDocumentoFirmata = rispostaOk;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
                LeggiMovimenti();
                System.Windows.MessageBox.Show("Movimento aggiornato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        internal void DocumentiFirmati()
        {
            // The dialog opens with a range from the first of January of the current year up to
            // yesterday, so today's documents are left out unless the user changes the dates.
            FirmatiDallaData = new DateTime(DateTime.Today.Year, 1, 1);
            FirmatiAllaData = DateTime.Today.AddDays(-1);

            WPFMovimentiMagazzinoDocumentiFirmati vm = new WPFMovimentiMagazzinoDocumentiFirmati(this);
            vm.ShowDialog();
            if (vm.DialogResult.HasValue && !vm.DialogResult.Value) return;

            // Only the document type is checked; the date range is passed to the provider as the
            // dialog left it.
            if (FirmatiDocumentoMagazzino == null)
            {
                System.Windows.MessageBox.Show("Dati non sufficienti per ricerca", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // The provider updates the matching movements itself, and the list is reloaded
            // afterwards so the grid matches the stored data.
            provider.DocumentiFirmati(FirmatiDocumentoMagazzino, FirmatiDallaData, FirmatiAllaData);
            LeggiMovimenti();
            System.Windows.MessageBox.Show("Movimenti aggiornati", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void DuplicaDocumento(int? idmovmag)
        {
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(idmovmag))
            {
                if (System.Windows.MessageBox.Show("Confermi la duplicazione del documento?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

                var id = idmovmag.Value;
                ItemCorrente = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(id);
                // FirstOrDefault leaves DocumentoMagazzinoCorrente null if the type is no longer
                // in the loaded table; it is still passed to AggiornaArticolo below.
                DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == ItemCorrente.IdDocumentiMagazzino);

                // The article rows are loaded into ItemCorrente before the ids are reset, so the
                // copy includes them.
                LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(ItemCorrente);

                // Clearing the id, number, deferred invoice and accounting links makes the copy a
                // new suspended document that is not yet numbered or posted.
                ItemCorrente.Id = 0;
                ItemCorrente.swSospeso = true;
                ItemCorrente.NumeroDocumento = string.Empty;
                ItemCorrente.IdFatturaDifferita = null;
                ItemCorrente.IdPrimaNota = null;
                ItemCorrente.IdPrimaNotaIncassoPagamento = null;
                // Account and VAT rows are reset to 0 before the header is saved, while article
                // rows are reset only afterwards, once a new header id exists to link them to.
                foreach (Movimentimagazzinoconti c in ItemCorrente.ListaMovimentiConti)
                {
                    c.Id = 0;
                }
                foreach (Movimentimagazzinoiva i in ItemCorrente.ListaMovimentiIva)
                {
                    i.Id = 0;
                }
                // The save with true is the call after which ItemCorrente.Id is read as the new
                // header id, both for the article rows and for reopening the copy.
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);

                foreach (Movimentimagazzinoarticoli r in ItemCorrente.ListaMovimentiArticoli)
                {
                    // Each article row loses its id and its links to evasion, order, quote and
                    // source, and is pointed at the new header, so the copy does not count against
                    // the original's orders.
                    r.Id = 0;
                    r.IdEvasione = null;
                    r.IdOrdine = null;
                    r.IdPreventivo = null;
                    r.IdProvenienza = null;
                    r.IdMovimentoMagazzino = ItemCorrente.Id;
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, r, ItemCorrente, DocumentoMagazzinoCorrente, true, true, true, DGMagazzino);
                }

                // DatiFe is reset to an empty object so that a copy without e-invoice data does
                // not keep data from an earlier document.
                DatiFe = new Datife();
                // At this point the copy was saved with the original's IdDatiFe, so both branches
                // save the header again: once pointing at a new copy of the data, or once with it
                // cleared.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDatiFe))
                {
                    DatiFe = provider.GetDatiFe(ItemCorrente.IdDatiFe.Value);
                    var vm = System.Windows.MessageBox.Show("Duplico anche FE?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                    if (vm == MessageBoxResult.Yes)
                    {
                        DatiFe.Id = 0;
                        // The e-invoice header is saved before the movement is updated and before
                        // bridator documents, and each document before bridator rows, because each child
                        // needs the parent's new id.
                        provider.AggiornaDatiFe(DatiFe);
                        ItemCorrente.IdDatiFe = DatiFe.Id;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);
                        foreach (Datifedocumenti d in DatiFe.ListaDocumenti)
                        {
                            d.Id = 0;
                            d.IdDatiFE = DatiFe.Id;
                            provider.AggiornaDatiFeDoc(d);
                            foreach (Datiferighimovimenti fr in d.ListaRighi)
                            {
                                fr.Id = 0;
                                fr.IdDatiFeDocumenti = d.Id;
                                provider.AggiornaFeDocRigo(fr);
                            }
                        }
                    }
                    else
                    {
                        // Declining the e-invoice copy removes the link, so the duplicate no
                        // longer shares the original's e-invoice data.
                        ItemCorrente.IdDatiFe = null;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);
                    }
                }

                // The duplicate opens in edit mode through bridator new id.
                ModificaMovimento(ItemCorrente.Id);
            }
        }
        #endregion

        #region Modifica
        public void Modifica(Object documentoselezionato)
        {

            // The selected item must be a ListaMovimentimagazzino; any other type makes the cast
            // throw.
            int idmovimento = ((ListaMovimentimagazzino)documentoselezionato).Id;
            // A movement locked under the "Movmag" key is not opened; the lock information is
            // shown instead.
            if (Libreria.Lock.IsLocked("Movmag", idmovimento) == Libreria.StatoLock.WithLock)
            {
                System.Windows.MessageBox.Show(Libreria.Lock.InfoLock(), Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            // swArticoloMovimento is set to true before the edit page opens, as in Aggiungi.
            swArticoloMovimento = true;

            ModificaMovimento(idmovimento);
        }

        #endregion Modifica

    }
}
