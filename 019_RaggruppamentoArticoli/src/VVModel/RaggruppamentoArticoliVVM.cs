/*
 * Drives the grouping maintenance screen. The constructor loads reference lists and groupings from
 * the provider and the archive providers. Modifica or Aggiungi opens the management page through
 * VediPageGestione, which creates the commands, and EsciPageGestione pops the page, disposes those
 * commands and reloads the groupings. While the page is open, LeggiDettaglio reloads the detail
 * lines of ItemCorrente, and SelezionaTipoDettaglio sets swArticolo and swGrumer from
 * TipoRaggruppamento. The Abilita methods are the can-execute checks of the commands and read
 * ItemCorrente, ItemDtCorrente and the loaded lists.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using RaggruppamentoArticoli.DataAccess;
using RaggruppamentoArticoli.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;
using LM = LibreriaMagazzino.DataAccess;
using GA = GestioneAnagrafica.DataAccess;

namespace RaggruppamentoArticoli.VVModel
{
    /// <summary>
    /// View model for the grouping maintenance screen: it holds the list of groupings, the grouping
    /// being edited and bridator detail lines, and the commands bound to the management page.
    /// </summary>
    public class RaggruppamentoArticoliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Page stack passed to InfoPage when the management page is shown and closed; it is not
        /// assigned in this class, so the caller must set it first.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access for groupings, detail lines, articles, barcodes and colours, received in the
        /// constructor.
        /// </summary>
        RaggruppamentoArticoliProvider provider;

        #region DelegateCommand
        /// <summary>
        /// These five commands are null until VediPageGestione creates them, and EsciPageGestione
        /// disposes them; each page visit builds a fresh set.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand NuovoDtCommand { get; private set; }
        public DelegateCommand AggiornaDtCommand { get; private set; }
        public DelegateCommand CancellaDtCommand { get; private set; }
        #endregion

        #region Dichiarazioni
        ObservableCollection<RaggruppamentoArticoli.Model.Raggruppamentoarticoli> listaraggruppamenti;
        ObservableCollection<RaggruppamentoArticoli.Model.Raggruppamentoarticolidettaglio> listadettaglio;
        ObservableCollection<RaggruppamentoArticoli.Model.ListaArticoli> listaArticoli;
        /// <summary>
        /// Current detail type, "A" for articles or "G" for merchandise groups, matching the codes
        /// in ListaTipoRaggruppamento.
        /// </summary>
        string tiporaggruppamento;
        bool swarticolo;
        bool swgrumer;
        Raggruppamentoarticoli itemcorrente;
        Raggruppamentoarticolidettaglio itemdtcorrente;
        ObservableCollection<Tabelle> listacolori;
        #endregion

        #region Proprietà
        public event PropertyChangedEventHandler PropertyChanged;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        public ObservableCollection<RaggruppamentoArticoli.Model.Raggruppamentoarticoli> ListaRaggruppamenti
        {
            get { return listaraggruppamenti; }
            set
            {
                listaraggruppamenti = value;
                OnPropertyChanged("ListaRaggruppamenti");
            }
        }
        /// <summary>
        /// A separate collection copied from ItemCorrente.ListaDettaglio by SelezionaTipoDettaglio,
        /// so adding to one does not change the other.
        /// </summary>
        public ObservableCollection<RaggruppamentoArticoli.Model.Raggruppamentoarticolidettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set
            {
                listadettaglio = value;
                OnPropertyChanged("ListaDettaglio");
            }
        }
        public ObservableCollection<RaggruppamentoArticoli.Model.ListaArticoli> ListaArticoli
        {
            get { return listaArticoli; }
            set
            {
                listaArticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }
        public string TipoRaggruppamento
        {
            get { return tiporaggruppamento; }
            set
            {
                tiporaggruppamento = value;
                OnPropertyChanged("TipoRaggruppamento");
            }
        }
        /// <summary>
        /// SelezionaTipoDettaglio sets it true only for type "A" on a stored grouping, together
        /// with swGrumer for "G"; LeggiDettaglio clears both first.
        /// </summary>
        public bool swArticolo
        {
            get { return swarticolo; }
            set { swarticolo = value; 
                OnPropertyChanged("swArticolo"); }
        }
        public bool swGrumer
        {
            get { return swgrumer; }
            set
            {
                swgrumer = value;
                OnPropertyChanged("swGrumer");
            }
        }
        public Raggruppamentoarticoli ItemCorrente
       {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        public Raggruppamentoarticolidettaglio ItemDtCorrente
        {
            get { return itemdtcorrente; }
            set
            {
                itemdtcorrente = value;
                OnPropertyChanged("ItemDtCorrente");
            }
        }
        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }
        /// <summary>
        /// These four lists are plain auto-properties filled once in the constructor, so replacing
        /// one later raises no change notification.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Produttori> ListaProduttori { get; set; }
        public ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici { get; set; }
        public ObservableCollection<Tabelle> ListaTipoRaggruppamento { get; set; }
        public ObservableCollection<RaggruppamentoArticoli.Model.ListaBarcode> ElencoBarCode { get; set; }
        #endregion


        public UCRaggruppamentoArticoli UCA = null;
        /// <summary>
        /// UCG is not assigned here, but LeggiDettaglio, AggiungiDt and ModificaDt read its
        /// cmbTipo, so it must be set before those run.
        /// </summary>
        public UCRaggruppamentoArticoliGestione UCG = null;

        #region inizializza
        public RaggruppamentoArticoliVVM(RaggruppamentoArticoliProvider provider)
        {
            this.provider = provider;

            AziendaCorrente = GA.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            // Articles, barcodes, producers, merchandise groups and colours are loaded only here
            // and never reloaded, while ListaRaggruppamenti is loaded again on EsciPageGestione.
            ListaArticoli = new ObservableCollection<RaggruppamentoArticoli.Model.ListaArticoli>(this.provider.GetListaArticoli());
            ElencoBarCode = provider.GetBarcode();
            ListaProduttori = LM.ArchiviProvider.GetProduttori();
            ListaGruppiMerceologici = LM.ArchiviProvider.GetGruppiMerceologici();

            ListaColori = this.provider.GetCaricaColoriZENRELOR();

            ListaRaggruppamenti = provider.GetRaggruppamenti();

            // The type list is built in code with two entries, whose codes "A" and "G" are the
            // values tested by SelezionaTipoDettaglio and AbilitaAggiornaDtCommand.
            ListaTipoRaggruppamento = new ObservableCollection<Tabelle>();

            ListaTipoRaggruppamento.Add(new Tabelle()
            {
                Codice = "A",
                Descrizione = "Articoli"
            });

            ListaTipoRaggruppamento.Add(new Tabelle()
            {
                Codice = "G",
                Descrizione = "Gruppi merceologici"
            });


            TipoRaggruppamento= "A";


        }
        #endregion

        #region AbilitaComandi
        /// <summary>
        /// Can-execute of AggiornaCommand. Checks run against ListaRaggruppamenti as last loaded
        /// and exclude the grouping itself by Id, so for a new grouping (Id 0) every stored
        /// grouping counts.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            bool ritorno = true;

            int conta = 0;

            if (string.IsNullOrEmpty(ItemCorrente.Descrizione)) ritorno = false;
            // Only one grouping may carry the default flag: for example, editing Id 5 with the
            // flag set while Id 2 already has it gives conta 1 and disables saving.
            if (ItemCorrente.swRaggruppamentoDefault == true)
            {
                conta = ListaRaggruppamenti.Where(x => x.swRaggruppamentoDefault == true && x.Id != ItemCorrente.Id).Count();
                if (conta != 0) ritorno = false;
            }

            // Same single-owner rule for the quick-key flag.
            if (ItemCorrente.swRaggruppamentoTastiRapidi == true)
            {
                conta = ListaRaggruppamenti.Where(x => x.swRaggruppamentoTastiRapidi == true && x.Id != ItemCorrente.Id).Count();
                if (conta != 0) ritorno = false;
            }

            // A counter order of null or 0 is exempt; otherwise it must be unused by other
            // groupings and by every merchandise group, so order 3 is refused if any merchandise
            // group already has order 3.
            if(!FunzioniNumeriche.IsNullOrZero(ItemCorrente.OrdineVenditaBanco) && ListaRaggruppamenti.Where(x => x.Id != ItemCorrente.Id && x.OrdineVenditaBanco==ItemCorrente.OrdineVenditaBanco).Count()>0) ritorno = false;
            if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.OrdineVenditaBanco) && ListaGruppiMerceologici.Where(x=>x.OrdineVenditaBanco==ItemCorrente.OrdineVenditaBanco).Count()>0) ritorno=false;

            return ritorno;
        }
        /// <summary>
        /// Only a stored grouping (Id not 0) can be deleted.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ItemCorrente.Id == 0) return false;

            return true;
        }
        #endregion
        #region Comandi Principali

        #region Aggiungi
        /// <summary>
        /// Starts a new grouping; LeggiDettaglio then replaces the empty detail list with the
        /// provider's lines for Id 0 and sets ItemDtCorrente back to null.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Raggruppamentoarticoli();
            ItemCorrente.ListaDettaglio = new ObservableCollection<Raggruppamentoarticolidettaglio>();
            ItemDtCorrente = new Raggruppamentoarticolidettaglio();
            // VediPageGestione runs before LeggiDettaglio so that the commands exist when the page
            // binds to them.
            VediPageGestione();
            LeggiDettaglio();
        }
        #endregion
        #region Aggiorna
        /// <summary>
        /// Saves ItemCorrente. If the provider reports failure nothing else happens; otherwise the
        /// lines are reloaded and swArticolo and swGrumer are recomputed, which depend on
        /// ItemCorrente.Id being non-zero.
        /// </summary>
        public void Aggiorna()
        {
            if (!provider.Aggiorna(ItemCorrente)) return;
            LeggiDettaglio();
        }
        #endregion
        #region Cancella
        public void Cancella()
        {
            // The dialog defaults to No, and answering No stops before any delete.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
            if (!provider.Cancella(ItemCorrente)) return;
            // Leaving the page reloads ListaRaggruppamenti, so the deleted grouping drops out of
            // the list.
            EsciPageGestione();
        }
        #endregion
        #region Modifica
        /// <summary>
        /// The item is used as given, not cloned as in ModificaDt, so edits on the page act on that
        /// same object.
        /// </summary>
        public void Modifica(Raggruppamentoarticoli item)
        {
            ItemCorrente = item;
            VediPageGestione();
             LeggiDettaglio();
        }
        #endregion
        #region Uscita
        public void EsciPageGestione()
        {
            // Requires VediPageGestione to have run, since the five commands are disposed here;
            // the grouping list is then reloaded so that saves and deletes made on the page show
            // up.
            InfoPage.EsciPage(ListaUC);
             AggiornaCommand.Dispose();
             CancellaCommand.Dispose();
             NuovoDtCommand.Dispose();
             AggiornaDtCommand.Dispose();
             CancellaDtCommand.Dispose();
            ListaRaggruppamenti = provider.GetRaggruppamenti();
        }
        #endregion
        #region Vedi Page
        /// <summary>
        /// The commands are built before the page is pushed, so that its buttons bind to them;
        /// UCG is used afterwards by LeggiDettaglio and the detail methods.
        /// </summary>
        public void VediPageGestione()
        {
             AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
             CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
             NuovoDtCommand = new DelegateCommand(o => AggiungiDt(), o => AbilitaAggiungiDtCommand());
             AggiornaDtCommand = new DelegateCommand(o => AggiornaDt(), o => AbilitaAggiornaDtCommand());
             CancellaDtCommand = new DelegateCommand(o => CancellaDt(), o => AbilitaCancellaDtCommand()); ;
            InfoPage.VediPage<UCRaggruppamentoArticoliGestione>(ListaUC, this);
        }
        #endregion

        #endregion

        #region Comandi Stampa
        /// <summary>
        /// Only pops the page: unlike EsciPageGestione, it does not dispose the commands or reload
        /// the groupings.
        /// </summary>
        internal void EsciPageGestioneStampa()
        {
            InfoPage.EsciPage(ListaUC);
        }
        #endregion
       
        #region Comandi secondari
        #region abilitaComandiSecondari
        /// <summary>
        /// Adding a line is refused only for an unsaved grouping (Id 0); with ItemCorrente null it
        /// returns true.
        /// </summary>
        private bool AbilitaAggiungiDtCommand()
        {
            bool ritorno = true;

            if (ItemCorrente != null && ItemCorrente.Id == 0) ritorno = false;

            return ritorno;
        }
        /// <summary>
        /// A detail line can be saved only for a stored grouping, with the id that matches bridator type
        /// filled in, and without repeating an article already in the same grouping.
        /// </summary>
        private bool AbilitaAggiornaDtCommand()
        {
            bool ritorno = true;

            if (ItemCorrente == null || ItemCorrente.Id == 0) ritorno = false;

            if (ItemDtCorrente != null)
            {
                // Type "A" needs an article id and type "G" a merchandise-group id; null and 0
                // both count as missing.
                if (ItemDtCorrente.tipoDettaglio == "A" && FunzioniNumeriche.IsNullOrZero(ItemDtCorrente.IdArticolo)) ritorno = false;
                if (ItemDtCorrente.tipoDettaglio == "G" && FunzioniNumeriche.IsNullOrZero(ItemDtCorrente.IdGruppoMerceologico)) ritorno = false;

                int conta = 0;

                // The duplicate check covers article ids only and excludes the line itself by Id.
                // For example, a new line (Id 0) with article 12 in a grouping already holding
                // article 12 gives conta 1. Merchandise-group ids are not checked for repeats.
                if(!FunzioniNumeriche.IsNullOrZero(ItemDtCorrente.IdArticolo)) conta = ItemCorrente.ListaDettaglio.Where(x => x.Id != ItemDtCorrente.Id && x.IdArticolo == ItemDtCorrente.IdArticolo).Count();
                if (conta != 0) ritorno = false;
            }
            else ritorno = false;

            return ritorno;
        }
        /// <summary>
        /// Deleting needs both a stored grouping and a stored line, each with a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaDtCommand()
        {
            bool ritorno = true;

            if (ItemCorrente == null || ItemCorrente.Id == 0) ritorno = false;

            if (ItemDtCorrente != null)
            {
                if (ItemDtCorrente.Id == 0) ritorno = false;
            }
            else ritorno = false;

            return ritorno;
        }
        #endregion

        #region Aggiungi
        /// <summary>
        /// Starts a new line tied to the current grouping, takes its type from TipoRaggruppamento,
        /// and enables the type selector for it.
        /// </summary>
        public void AggiungiDt()
        {
            ItemDtCorrente = new Raggruppamentoarticolidettaglio();
            ItemDtCorrente.IdRaggruppamento = ItemCorrente.Id;
            ItemDtCorrente.tipoDettaglio = TipoRaggruppamento;
            UCG.cmbTipo.IsEnabled = true;

            UCG.cmbTipo.Focus();

         
        }
        #endregion
        #region Aggiorna
        /// <summary>
        /// Saves the line; on success LeggiDettaglio reloads the lines and clears ItemDtCorrente,
        /// which empties the edit form.
        /// </summary>
        public void AggiornaDt()
        {
            if (!provider.AggiornaDettaglio(ItemDtCorrente)) return;
            LeggiDettaglio();
        }
        #endregion
        #region Cancella
        public void CancellaDt()
        {
            // Same No-default confirmation as Cancella; on success the lines are reloaded.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
            if (!provider.CancellaDettaglio(ItemDtCorrente)) return;
            LeggiDettaglio();
        }
        #endregion
        #region Modifica
        public void ModificaDt(Raggruppamentoarticolidettaglio item)
        {
            ItemDtCorrente = new Raggruppamentoarticolidettaglio();
            // Works on a clone, so the line shown in the list stays unchanged until AggiornaDt
            // saves it and the lines are reloaded.
            ItemDtCorrente = item.Clone() as Raggruppamentoarticolidettaglio;
            // TipoRaggruppamento follows the line's type so that the selector shows it.
            TipoRaggruppamento= ItemDtCorrente.tipoDettaglio;
            UCG.cmbTipo.IsEnabled = true;
            UCG.cmbTipo.Focus();
        }
        #endregion


        /// <summary>
        /// Copies the grouping's lines into ListaDettaglio and writes the selected type to the line
        /// being edited. It sets swArticolo for "A" or swGrumer for "G", both staying false while
        /// the grouping has Id 0; any other type leaves both flags as they were.
        /// </summary>
        internal void SelezionaTipoDettaglio()
        {
            ListaDettaglio = new ObservableCollection<Raggruppamentoarticolidettaglio>(ItemCorrente.ListaDettaglio);

            if (ItemDtCorrente != null) ItemDtCorrente.tipoDettaglio = TipoRaggruppamento;
            switch (TipoRaggruppamento) { 
                case "A":
                    swGrumer = false;
                    swArticolo = true;
                    if (ItemCorrente == null || ItemCorrente.Id == 0) swArticolo = false;
                    break;
                case "G":
                    swArticolo = false;
                    swGrumer = true;
                    if (ItemCorrente == null || ItemCorrente.Id == 0) swGrumer = false;
                    break;
            }

            
           
        }

        /// <summary>
        /// Order matters: the selector is disabled, both flags and ItemDtCorrente are cleared, and
        /// the lines are reloaded for ItemCorrente.Id. Only then does SelezionaTipoDettaglio copy
        /// them and set the flags, skipping the type write because ItemDtCorrente is now null.
        /// </summary>
        void LeggiDettaglio()
        {
            UCG.cmbTipo.IsEnabled = false;
            swArticolo = false;
            swGrumer = false;

            ItemDtCorrente = null;
            ItemCorrente.ListaDettaglio =provider.LeggiDettagli(ItemCorrente.Id);

            SelezionaTipoDettaglio();


        }
        #endregion

        /// <summary>
        /// Asks for a barcode and, on an exact match in ElencoBarCode, which is loaded once in the
        /// constructor, sets the article id of the current line; no match leaves the line
        /// unchanged.
        /// </summary>
        public void RicercaBarcode()
        {
            string barcode = string.Empty;

            Controlli.InputBox inpb = new Controlli.InputBox("Codice a barre", Controlli.TipoTexbox.Normale, 20);

            inpb.ShowDialog();

            if (!string.IsNullOrEmpty(inpb.Valore.ToString()))
            {
                barcode = inpb.Valore.ToString();
                // A code whose trimmed length is 12 gets a leading zero, so "123456789012" becomes
                // "0123456789012"; the length test trims, but the code used in the match is not
                // trimmed.
                if (barcode.Trim().Length == 12) barcode = "0" + barcode;
                ListaBarcode ricerca = ElencoBarCode.FirstOrDefault(x => x.CodiceBarCode == barcode);

                if (ricerca != null) ItemDtCorrente.IdArticolo = ricerca.IdArticolo;
            }


        }


        #region Proprietà notificata
        /// <summary>
        /// Raises PropertyChanged only when a handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
    }
}
