/*
 * Drives the list and edit pages for the payment records through WPF bindings. The constructor
 * loads the records and lookup lists and wraps the record list in its default collection view,
 * whose filter matches typed text against descriptions. Aggiungi or Modifica set NuovoItem, create
 * the three commands and show the edit page. Saving or deleting goes through the provider and, on
 * success, EsciPageGestione leaves the page, reloads the list, disposes the commands and rebuilds
 * the filtered view.
 */
#define TraceChiamate
using CondizioniPagamento.DataAccess;
using CondizioniPagamento.Model;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace CondizioniPagamento.VVModel
{
    public class CondizioniPagamentoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Handed to InfoPage both when the edit page is shown and when it is left, so it must be
        /// assigned before either call.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand VerificaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public event PropertyChangedEventHandler PropertyChanged;
        private CondizioniPagamento.Model.CondizioniPagamento? itemcorrente;
        private decimal totaledocumento;
        private decimal totaleimposta;
        private DateTime datadocumento;
        private ObservableCollection<Scadenze> listascadenze;
        private CondizioniPagamentoProvider provider;

        #region Proprietà
        public CondizioniPagamento.Model.CondizioniPagamento? ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }
        /// <summary>
        /// StatoRate and StatoRateFisse start true and only store and announce their value; nothing
        /// in this class reads them.
        /// </summary>
        public bool StatoRate
        {
            get { return statorate; }
            set
            {
                statorate = value;
                OnPropertyChanged("StatoRate");
            }
        }
        public bool StatoRateFisse
        {
            get { return statoratefisse; }
            set
            {
                statoratefisse = value;
                OnPropertyChanged("StatoRateFisse");
            }
        }
        public decimal TotaleDocumento
        {
            get { return totaledocumento; }
            set { totaledocumento = value; OnPropertyChanged("TotaleDocumento"); }
        }
        public decimal TotaleImposta
        {
            get { return totaleimposta; }
            set { totaleimposta = value; OnPropertyChanged("TotaleImposta"); }
        }
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }
        public ObservableCollection<Scadenze>? ListaScadenze
        {
            get { return listascadenze; }
            set { listascadenze = value; OnPropertyChanged("ListaScadenze"); }
        }
        #endregion

        #region Liste per collezione di elementi
        public ObservableCollection<CondizioniPagamento.Model.CondizioniPagamento>? ListaCondizioniPagamento { get; set; }
        public ObservableCollection<Tabelle> ListaTipiPagamento { get; set; }
        public ObservableCollection<Tabelle> ListaPartenzaRate { get; set; }
        public ObservableCollection<Tabelle> ListaPrimaRata { get; set; }
        public ObservableCollection<Tabelle> ListaPartenzaIva { get; set; }
        public ObservableCollection<Tabelle> ListaTipoPagamentoFE { get; set; }
        public ObservableCollection<Codiciiva>? ListaCodiciIva { get; set; }
        #endregion

        #region Filtri
        /// <summary>
        /// A public field, not a property, so replacing it raises no change notification;
        /// EsciPageGestione replaces it.
        /// </summary>
        public ICollectionView ListaCondizionePagamentoView;
        /// <summary>
        /// Aggiungi sets it true and Modifica sets it false; it selects insert or update in
        /// Aggiorna and disables deletion.
        /// </summary>
        public bool NuovoItem = false;
        private bool statorate = true;
        private bool statoratefisse = true;
        private string? filtrocondizionepagamento = null;
        public string? FiltroCondizionePagamento
        {
            get { return filtrocondizionepagamento; }
            set
            {
                filtrocondizionepagamento = value;
                // Assigning a Filter makes the view run the predicate over the list again, so each
                // change of the text refreshes the visible rows, even though it is the same method
                // every time.
                ListaCondizionePagamentoView.Filter = new Predicate<object>(ListaCondizionePagamentoFiltro);
                OnPropertyChanged("FiltroCondizionePagamento");
            }
        }
        /// <summary>
        /// Keeps every item when the filter is null or empty; otherwise it keeps an item only when
        /// its description contains the filter text, with case ignored through ToUpper. For
        /// example, the filter "ab" keeps "Xabc". Items that are not records are dropped.
        /// </summary>
        private bool ListaCondizionePagamentoFiltro(object item)
        {
            var z = item as CondizioniPagamento.Model.CondizioniPagamento;
            if (z == null) return false;
            if (!string.IsNullOrEmpty(FiltroCondizionePagamento))
            {
                var tmpindex = z.Descrizione.ToUpper();
                if (!tmpindex.Contains(FiltroCondizionePagamento.ToUpper())) return false;
            }
            return true;
        }
        #endregion

        /// <summary>
        /// Loads everything once: the records and the code list come from the provider, and five
        /// lookup lists come from GestoreTabelle by table number. Two of those lists read table 9
        /// and differ only in the added ValoreNullo.Si argument.
        /// </summary>
        public CondizioniPagamentoVVM(CondizioniPagamentoProvider provider)
        {
            this.provider = provider;
            ListaCondizioniPagamento = this.provider.GetCondizioniPagamento();
            ListaTipiPagamento = GestoreTabelle.GetTabelle(7);
            ListaPartenzaRate = GestoreTabelle.GetTabelle(9, OrdineTabelle.NessunOrdinamento);
            ListaPrimaRata = GestoreTabelle.GetTabelle(10, OrdineTabelle.NessunOrdinamento);
            ListaPartenzaIva = GestoreTabelle.GetTabelle(9, OrdineTabelle.NessunOrdinamento, ValoreNullo.Si);
            ListaTipoPagamentoFE = GestoreTabelle.GetTabelle(137, OrdineTabelle.DescrizioneArt, ValoreNullo.Si);
            ListaCodiciIva = this.provider.GetCodiciiva();
            // The view is bound to this particular collection instance, so whenever the list is
            // replaced the view has to be fetched again.
            ListaCondizionePagamentoView = CollectionViewSource.GetDefaultView(ListaCondizioniPagamento);
        }

        #region Abilita e Disabilita comandi
        /// <summary>
        /// Used by both Verifica and Aggiorna. It needs a current record whose IsValid, as last set
        /// by its indexer, is true. A null or zero RateFisse skips the extra check on the
        /// fixed-installment fields.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            if (ItemCorrente == null) return false;
            bool tmp = ItemCorrente!.IsValid;
            if (ItemCorrente!.RateFisse != null)
            {
                if (ItemCorrente!.RateFisse != 0 && (ItemCorrente!.PrimaRataFissa == null || ItemCorrente!.PrimaRataFissa == 0 || (ItemCorrente!.RataFissaOgni == null || ItemCorrente!.RataFissaOgni == 0))) tmp = false;
            }
            return tmp;
        }
        /// <summary>
        /// Deletion is allowed only for a record opened through Modifica, never for one just
        /// created through Aggiungi.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;
            return false;
        }
        private bool ControlloCommand()
        {
            if (NuovoItem) return false;
            return true;
        }
        #endregion

        /// <summary>
        /// The ListaCondizioniPagamento setter raises no notification, so this method announces the
        /// replacement to bindings.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaCondizioniPagamento");
        }
        #region Property Changed
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region Gestione pagina
        /// <summary>
        /// Starts a fresh record with the constructor defaults and marks it as new before the
        /// commands are built.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new CondizioniPagamento.Model.CondizioniPagamento();
            NuovoItem = true;
            VediPageGestione();
        }
        /// <summary>
        /// Edits whatever ItemCorrente already holds; this method does not set it.
        /// </summary>
        public void Modifica()
        {
            NuovoItem = false;
            VediPageGestione();
        }
        /// <summary>
        /// Order matters: the list is reloaded before the default view is fetched, and the filter
        /// is set again because the new collection's view has none. The commands are disposed here
        /// and recreated by the next VediPageGestione.
        /// </summary>
        public void EsciPageGestione()
        {
            InfoPage.EsciPage(ListaUC!);
            ListaCondizioniPagamento = provider.GetCondizioniPagamento();
            VerificaCommand.Dispose();
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            AggiornaStato();
            ListaCondizionePagamentoView = CollectionViewSource.GetDefaultView(ListaCondizioniPagamento);
            ListaCondizionePagamentoView.Filter = ListaCondizionePagamentoFiltro;
        }
        public void VediPageGestione()
        {
            // The commands are created before the page is pushed, as the properties raise no
            // change and the page's buttons read them once, when it takes this model.
            VerificaCommand = new DelegateCommand(o => Verifica(), o => AbilitaAggiornaCommand());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            InfoPage.VediPage<UCCondizioniPagamentoGestione>(ListaUC!, this);
        }
        #endregion

        #region Comandi
        /// <summary>
        /// Opens a modal window that receives this view-model; control returns here only after the
        /// window closes.
        /// </summary>
        public void Verifica()
        {
            var WPFCondizioniPagamentoVerifica = new WPFCondizioniPagamentoVerifica(this);
            WPFCondizioniPagamentoVerifica.ShowDialog();
        }
        /// <summary>
        /// For a new record, an existing code with exactly the same text (case-sensitive) stops the
        /// save with a message. If the provider reports failure, the page stays open with the edits
        /// kept.
        /// </summary>
        public void Aggiorna()
        {
            if (NuovoItem)
            {
                if (ListaCondizioniPagamento!.Where(z => z.Codice == ItemCorrente!.Codice).Count() > 0)
                {
                    MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            if (!provider.Aggiorna(ItemCorrente!, NuovoItem)) return;
            EsciPageGestione();
        }
        public void Cancella()
        {
            // The dialog defaults to No, and only Yes goes on; if the provider fails to delete,
            // the page stays open.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.Cancella(ItemCorrente!)) return;
            EsciPageGestione();
        }
        /// <summary>
        /// Fills ListaScadenze from the out arrays that Varie.CalcoloScadenze returns for the
        /// current code, totals and date. Reading starts at index 1, so slot 0 is skipped, and it
        /// stops at the first default DateTime. For example, dates in slots 1 and 2 and a default
        /// in slot 3 give two rows.
        /// </summary>
        internal void CalcoloScadenze()
        {
            var spostamentiscadenza = new DateTime[100];
            var spostamentiimporto = new decimal[100];
            Varie.CalcoloScadenze(out spostamentiscadenza, out spostamentiimporto, ItemCorrente!.Codice, TotaleDocumento, TotaleImposta, DataDocumento);
            ListaScadenze = new ObservableCollection<Scadenze>();
            var i = 1;
            while (spostamentiscadenza[i] != default(DateTime))
            {
                var scadenza = new Scadenze();
                scadenza.DataScadenza = spostamentiscadenza[i];
                scadenza.ImportoScadenza = spostamentiimporto[i];
                ListaScadenze.Add(scadenza);
                i++;
            }
        }
        #endregion
    }
}
