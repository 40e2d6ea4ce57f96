/*
 * Runs the check of invoice receipt for delivery notes. The constructor loads the lookups and the
 * default filters, LeggiMovimenti fills the list of notes not yet marked received, and
 * ControlloDDT opens the check view on the first selected note. From there, Precedente, Successivo
 * and ConfermaControllo move through the selected rows in ascending Id order. Each move first runs
 * AggiornaMovimento, which recalculates and saves the current note and flags it as received.
 * MovimentoCorrente, DocumentoMagazzino and DGMagazzino are the state those calculations share,
 * and the two commands exist only between VediPageGestione and EsciPageGestione.
 */
using Controlli.Command;
using Controlloricezionefatture.DataAccess;
using Controlloricezionefatture.Model;
using Deposito = Controlloricezionefatture.Model.Deposito;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Controlloricezionefatture.VVModel
{
    public class ControlloricezionefattureVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Set by Page1 with the filter control at the bottom, and passed to InfoPage whenever the
        /// check view is opened or closed.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private ControlloricezionefattureProvider provider;

        #region ViewModels
        /// <summary>
        /// Created in VediPageGestione and disposed in EsciPageGestione, so they are null until a
        /// check is first opened. Their predicates read MovimentoCorrente.Id, so a note must be
        /// loaded before they are queried.
        /// </summary>
        public DelegateCommand PrecedenteCommand { get; private set; }
        public DelegateCommand SuccessivoCommand { get; private set; }
        #endregion ViewModels

        #region Property ViewModel
        Dgmagazzino dgmagazzino;
        public Dgmagazzino DGMagazzino
        {
            get { return this.dgmagazzino; }
            set
            {
                this.dgmagazzino = value;
                this.OnPropertyChanged("DGMagazzino");
            }
        }
        public Aziende AziendaCorrente { get; set; }
        Documentimagazzino documentomagazzino;
        public Documentimagazzino DocumentoMagazzino
        {
            get { return this.documentomagazzino; }
            set
            {
                this.documentomagazzino = value;
                this.OnPropertyChanged("DocumentoMagazzino");
            }
        }
        Deposito depositodocumento;
        public Deposito DepositoDocumento
        {
            get { return this.depositodocumento; }
            set
            {
                this.depositodocumento = value;
                this.OnPropertyChanged("DepositoDocumento");
            }
        }
        ClientiFornitori fornitore;
        public ClientiFornitori Fornitore
        {
            get { return this.fornitore; }
            set
            {
                this.fornitore = value;
                this.OnPropertyChanged("Fornitore");
            }
        }

        ObservableCollection<ListaMovimentimagazzino> elencoMovimentiMagazzino;
        public ObservableCollection<ListaMovimentimagazzino> ElencoMovimentiMagazzino
        {
            get { return this.elencoMovimentiMagazzino; }
            set
            {
                this.elencoMovimentiMagazzino = value;
                this.OnPropertyChanged("ElencoMovimentiMagazzino");
            }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        DateTime? dalladataFiltro;
        public DateTime? DallaDataFiltro
        {
            get { return this.dalladataFiltro; }
            set
            {
                this.dalladataFiltro = value;
                this.OnPropertyChanged("DallaDataFiltro");
            }
        }

        DateTime? alladataFiltro;
        public DateTime? AllaDataFiltro
        {
            get { return this.alladataFiltro; }
            set
            {
                this.alladataFiltro = value;
                this.OnPropertyChanged("AllaDataFiltro");
            }
        }

        /// <summary>
        /// This filter and the document filter are required by LeggiMovimenti. ControlloDDT later
        /// resolves them with First, so they must match Ids in ListaClientiFornitori and
        /// ListaDocumentiMagazzino.
        /// </summary>
        int? idcliforFiltro;
        public int? IdCliforFiltro
        {
            get { return this.idcliforFiltro; }
            set
            {
                this.idcliforFiltro = value;
                this.OnPropertyChanged("IdCliforFiltro");
            }
        }
        int? iddocumentomagazzinoFiltro;
        public int? IdDocumentoMagazzinoFiltro
        {
            get { return this.iddocumentomagazzinoFiltro; }
            set
            {
                this.iddocumentomagazzinoFiltro = value;
                this.OnPropertyChanged("IdDocumentoMagazzinoFiltro");
            }
        }

        /// <summary>
        /// The note under check, with its lines. LetturaMovimento replaces it on each move, and the
        /// command predicates and AggiornaMovimento read it.
        /// </summary>
        Movimentimagazzino movimentocorrente;
        public Movimentimagazzino MovimentoCorrente
        {
            get { return this.movimentocorrente; }
            set
            {
                this.movimentocorrente = value;
                this.OnPropertyChanged("MovimentoCorrente");
            }
        }
        #endregion Property ViewModel
        public ControlloricezionefattureVVM(ControlloricezionefattureProvider provider)
        {
            this.provider = provider;

            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            ListaDocumentiMagazzino = ArchiviProvider.GetDocumentiMagazzino();
            // Only document types of kind DDT with request type F and no alternative numbering
            // code are offered. The narrowed collection replaces the full one before any view
            // binds to it.
            ListaDocumentiMagazzino = new ObservableCollection<Documentimagazzino>(ListaDocumentiMagazzino.Where(x => x.TipoDocumento == "DDT" && x.TipoRichiesta == "F" && string.IsNullOrEmpty(x.CodiceNumeratoreAlternativo)));
            ListaDepositi = provider.GetDepositi();

            // A closure year Y gives January 1 of Y+1 as the lower bound. AllaDataFiltro stays
            // null, which leaves the upper bound open.
            DallaDataFiltro = new DateTime((int)DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
            // A single remaining type is preselected. With none or several, the filter stays null
            // and LeggiMovimenti asks for one.
            if (ListaDocumentiMagazzino.Count() == 1)
                IdDocumentoMagazzinoFiltro = ListaDocumentiMagazzino.First().Id;
        }
        public void LeggiMovimenti()
        {
            // IsNullOrZero treats a cleared combo and an Id of 0 alike, and either one stops the
            // read.
            if (FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
            {
                MessageBox.Show("Scegliere un fornitore", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzinoFiltro))
            {
                MessageBox.Show("Scegliere un documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The whole collection is replaced, so any earlier selection flags are lost. Either
            // date bound may be null.
            ElencoMovimentiMagazzino = provider.GetListaMovimentiMagazzino(DallaDataFiltro, AllaDataFiltro, IdDocumentoMagazzinoFiltro, IdCliforFiltro);
        }
        public void EsciPageGestione()
        {
            // Disposed before the control is popped. The next VediPageGestione builds new ones.
            PrecedenteCommand.Dispose();
            SuccessivoCommand.Dispose();
            ChiudiPageGestione();
        }
        private void ChiudiPageGestione()
        {
            InfoPage.EsciPage(ListaUC);
        }
        public void VediPageGestione()
        {
            // Rebuilt each time the check view opens, with predicates that read the list and the
            // current note at the moment they are queried.
            PrecedenteCommand = new DelegateCommand(o => MovimentoPrecedente(), o => AbilitaMovimentoPrecedente());
            SuccessivoCommand = new DelegateCommand(o => MovimentoSuccessivo(), o => AbilitaMovimentoSuccessivo());
            InfoPage.VediPage<UCControlloricezionefattureGestione>(ListaUC, this);
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Selected Ids 5, 9 and 12 with 9 current enable both directions. With 5 current, only
        /// Successivo is enabled.
        /// </summary>
        private bool AbilitaMovimentoPrecedente()
        {
            bool sw = false;
            int curid = MovimentoCorrente.Id;
            if(ElencoMovimentiMagazzino.Where(x => x.swSelezione == true && x.Id < curid).Count() > 0)
            {
                sw = true;
            }
            return sw;
        }
        private bool AbilitaMovimentoSuccessivo()
        {
            bool sw = false;
            int curid = MovimentoCorrente.Id;
            if (ElencoMovimentiMagazzino.Where(x => x.swSelezione == true && x.Id > curid).Count() > 0)
            {
                sw = true;
            }
            return sw;
        }
        public void MovimentoPrecedente()
        {
            AggiornaMovimento();
            // The current note is saved before leaving it. Last of the smaller selected Ids is the
            // nearest earlier one, because the list is in ascending Id order: with 5, 9 and 12
            // selected and 12 current, it moves to 9.
            int id = ElencoMovimentiMagazzino.Where(x => x.swSelezione == true && x.Id < MovimentoCorrente.Id).Last().Id;
            LetturaMovimento(id);
        }
        public void MovimentoSuccessivo()
        {
            AggiornaMovimento();
            // First of the larger selected Ids is the nearest following one. ConfermaControllo and
            // the command predicate both test that such a row exists.
            int id = ElencoMovimentiMagazzino.Where(x => x.swSelezione == true && x.Id > MovimentoCorrente.Id).First().Id;
            LetturaMovimento(id);
        }
        internal void ControlloDDT()
        {
            // The list is null until Visualizza has run, and the method then returns without a
            // message.
            if (ElencoMovimentiMagazzino == null)
                return;
            if (ElencoMovimentiMagazzino.Where(x => x.swSelezione == true).Count() == 0)
            {
                MessageBox.Show("Scegliere almeno un documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The filters current at this moment are turned into the objects that the price and
            // total calculations use and the check view shows.
            DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoFiltro);
            Fornitore = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro);
            // The lowest selected Id comes first. It is loaded before VediPageGestione, so the
            // command predicates have a MovimentoCorrente to read.
            LetturaMovimento(ElencoMovimentiMagazzino.First(x => x.swSelezione == true).Id);
            VediPageGestione();
        }
        private void LetturaMovimento(int id)
        {
            MovimentoCorrente = new Movimentimagazzino();
            MovimentoCorrente = MovimentiMagazzino.GetMovimentoMagazzino(id);
            // LetturaArticoli receives the note with an empty line collection. DepositoDocumento
            // becomes null when the note's depot is not in ListaDepositi.
            MovimentoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            DepositoDocumento = ListaDepositi.FirstOrDefault(x => x.Id == MovimentoCorrente.IdDeposito);
            MovimentiMagazzino.LetturaArticoli(MovimentoCorrente);
        }
        internal void ConfermaControllo()
        {
            // The current note is saved and flagged before choosing where to go. When
            // MovimentoSuccessivo follows, it runs AggiornaMovimento on the same note again before
            // moving.
            AggiornaMovimento();
            // Goes on while a selected row has a larger Id, and closes the check view after the
            // last selected note.
            if (ElencoMovimentiMagazzino.Where(x => x.swSelezione == true && x.Id > MovimentoCorrente.Id).Count() > 0)
                MovimentoSuccessivo();
            else 
                EsciPageGestione();
        }
        /// <summary>
        /// Each line price and amount is recalculated from bridator article and saved one by one; the
        /// totals are recalculated only after all lines, then the note is flagged as invoice
        /// received and saved.
        /// </summary>
        private void AggiornaMovimento()
        {
            foreach(var rigo in MovimentoCorrente.ListaMovimentiArticoli)
            {
                // Each line must carry an article Id, because Value is read without a check. The
                // article is read again for every line.
                var articolo = ArchiviProvider.GetArticolo(rigo.IdArticolo.Value);
                // The unit price is computed before the amounts, and the amounts use request type
                // F, the same code the document types were filtered on.
                MovimentiMagazzino.CalcoloPrezzoUnitario(rigo, articolo, DocumentoMagazzino, DGMagazzino);
                MovimentiMagazzino.CalcoloImportiArticolo(rigo, articolo, "F", DGMagazzino);
                provider.AggiornaRigo(rigo);
            }
            MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzino, MovimentoCorrente, true, DGMagazzino);
            MovimentoCorrente.swFatturaRicevuta = true;
            MovimentiMagazzino.AggiornaMovimento(MovimentoCorrente, false);
        }
    }
}
