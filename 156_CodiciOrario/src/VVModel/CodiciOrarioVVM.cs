/*
 * Holds the state and commands behind the GpCodiciOrario screens: a filtered list of codes, an
 * editor for one code, its detail lines, and bulk assignment of a code to a cost centre. All views
 * share one instance as DataContext. The save, delete, detail and cost-centre actions work on
 * GPCodiciOrarioCorrente or GPCodiciOrarioDettaglioCorrente, so whatever those hold at that moment
 * is what gets written. Pages are opened with InfoPage.VediPage and left with Esci over the
 * ListaUC stack, which the host page must set before any navigation. Loading and saving go through
 * the CodiciOrarioProvider given to the constructor.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using CodiciOrario.DataAccess;
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives ;
using System.Windows.Data;
using System.Runtime.CompilerServices;
using System.ComponentModel;
using System.Collections.ObjectModel;
using CodiciOrario.Model;
using Main;

namespace CodiciOrario.VVModel
{
    //------------------------------------------
    public class CodiciOrarioVVM : ZENRELORModel
    {
        //-----------Proprietà---------------------------
        public new Stack<UserControl> ListaUC;
        /// <summary>
        /// Chiudi closes the whole screen, while Esci goes back one level on ListaUC; the
        /// CanExecute tests set up in the constructor decide when the other commands are enabled.
        /// </summary>
        public Controlli.Command.DelegateCommand ChiudiCommand { get; private set; }
        public Controlli.Command.DelegateCommand EsciCommand { get; private set; }
        public Controlli.Command.DelegateCommand StampaCodiceOrarioCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoCodiceOrarioCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaCodiceOrarioCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCodiceOrarioCommand { get; private set; }
        public Controlli.Command.DelegateCommand DettaglioCodiceOrarioCommand { get; private set; }
        public Controlli.Command.DelegateCommand CentroCostoCodiceOrarioCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoCodiceOrarioDettaglioCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaCodiceOrarioDettaglioCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCodiceOrarioDettaglioCommand { get; private set; }
        /// <summary>
        /// Fixed list of four choices built in the constructor, not read from the provider.
        /// </summary>
        private ObservableCollection<Tabelle> listaverificaorarioalternativo;
        public ObservableCollection<Tabelle> ListaVerificaOrarioAlternativo
        {
            get { return listaverificaorarioalternativo; }
            // Each setter raises OnPropertyChanged with the property name written as a string, so
            // renaming a property without updating the string stops bound views from refreshing.
            set { listaverificaorarioalternativo = value; OnPropertyChanged("ListaVerificaOrarioAlternativo"); }
        }
        /// <summary>
        /// Default view over the current ListaGPCodiciOrario instance; it is null until
        /// CaricaListaGPCodiceOrario runs and is replaced on each reload.
        /// </summary>
        public ICollectionView ListaGPCodiciOrarioView;
        private ObservableCollection<GpCodiciOrario> listagpcodiciorario;
        public ObservableCollection<GpCodiciOrario> ListaGPCodiciOrario
        {
            get { return listagpcodiciorario; }
            set { listagpcodiciorario = value; OnPropertyChanged("ListaGPCodiciOrario"); }
        }
        private GpCodiciOrario gpcodiciorariocorrente;
        /// <summary>
        /// Code being edited or acted on. NuovoCodiceOrario replaces it with an unsaved instance,
        /// and commands that need a stored record check its Id.
        /// </summary>
        public GpCodiciOrario GPCodiciOrarioCorrente
        {
            get { return gpcodiciorariocorrente; }
            set { gpcodiciorariocorrente = value; OnPropertyChanged("GPCodiciOrarioCorrente"); }
        }
        private ObservableCollection<GpCodiciOrarioDettaglio> listagpcodiciorariodettaglio;
        public ObservableCollection<GpCodiciOrarioDettaglio> ListaGPCodiciOrarioDettaglio
        {
            get { return listagpcodiciorariodettaglio; }
            set { listagpcodiciorariodettaglio = value; OnPropertyChanged("ListaGPCodiciOrarioDettaglio"); }
        }

        private GpCodiciOrarioDettaglio gpcodiciorariodettagliocorrente;
        public GpCodiciOrarioDettaglio GPCodiciOrarioDettaglioCorrente
        {
            get { return gpcodiciorariodettagliocorrente; }
            set { gpcodiciorariodettagliocorrente = value; OnPropertyChanged("GPCodiciOrarioDettaglioCorrente"); }
        }
        private ObservableCollection<Tabelle> listapresenzecodici;
        /// <summary>
        /// Filled by DettaglioCodiceOrario; stays null until the detail list has been opened once.
        /// </summary>
        public ObservableCollection<Tabelle> ListaPresenzecodici
        {
            get { return listapresenzecodici; }
            set { listapresenzecodici = value; OnPropertyChanged("ListaPresenzecodici"); }
        }
        private string orariofiltro;
        public string OrarioFiltro
        {
            get { return orariofiltro; }
            set 
            { 
                orariofiltro = value;
                // Assigning Filter makes the view re-run the predicate on every item with the new
                // text; if the view is still null, this line throws NullReferenceException.
                ListaGPCodiciOrarioView.Filter = new Predicate<object>(ListaOrarioFiltroDati);
                OnPropertyChanged("OrarioFiltro");
            }
        }
        public PannelloBottoni Pannello { get; set; }
        private Tabelle centricostocorrente;
        /// <summary>
        /// Cost centre picked in WCodiciOrarioCentroCostoScelta; CentroCostoCodiceOrario clears it
        /// before opening the window, so an earlier pick is not reused.
        /// </summary>
        public Tabelle CentriCostoCorrente
        {
            get { return centricostocorrente; }
            set { centricostocorrente = value; OnPropertyChanged("CentriCostoCorrente"); }
        }
        private ObservableCollection<Tabelle> listacentricosto;
        /// <summary>
        /// Loaded once in the constructor; CentroCostoCodiceOrario reloads it only if it has become
        /// null.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCentriCosto
        {
            get { return listacentricosto; }
            set { listacentricosto = value; OnPropertyChanged("ListaCentriCosto"); }
        }
        //-----------------------------------------------------
        private CodiciOrarioProvider provider;
        /// <summary>
        /// Builds the fixed choices, wires each command to its action and CanExecute test, and
        /// loads the cost centres at once, so creating the model already queries the provider.
        /// </summary>
        public CodiciOrarioVVM(CodiciOrarioProvider provider)
        {
            this.provider = provider;
            ListaVerificaOrarioAlternativo = new ObservableCollection<Tabelle>();
            ListaVerificaOrarioAlternativo.Add(new Tabelle() { Codice = "O", Descrizione = "Solo operai"});
            ListaVerificaOrarioAlternativo.Add(new Tabelle() { Codice = "I", Descrizione = "Solo impiegati"});
            ListaVerificaOrarioAlternativo.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
            ListaVerificaOrarioAlternativo.Add(new Tabelle() { Codice = "N", Descrizione = "Nessuno" });

            NuovoCodiceOrarioCommand = new Controlli.Command.DelegateCommand((o) => NuovoCodiceOrario(), (o) => true);
            StampaCodiceOrarioCommand = new Controlli.Command.DelegateCommand((o) => StampaCodiceOrario(), (o) => true);
            AggiornaCodiceOrarioCommand = new Controlli.Command.DelegateCommand((o) => AggiornaCodiceOrario(), (o) => CanAggiornaCodiceOrario());
            CancellaCodiceOrarioCommand = new Controlli.Command.DelegateCommand((o) => CancellaCodiceOrario(), (o) => CanCancellaCodiceOrario());
            // Detail and cost-centre commands reuse the delete test, so they stay disabled until
            // the current code has an Id for which IsNullOrZero returns false; an unsaved new code
            // can neither get detail lines nor be assigned.
            DettaglioCodiceOrarioCommand = new Controlli.Command.DelegateCommand((o) => DettaglioCodiceOrario(), (o) => CanCancellaCodiceOrario());
            CentroCostoCodiceOrarioCommand = new Controlli.Command.DelegateCommand((o) => CentroCostoCodiceOrario(), (o) => CanCancellaCodiceOrario());

            NuovoCodiceOrarioDettaglioCommand = new Controlli.Command.DelegateCommand((o) => NuovoCodiceOrarioDettaglio(), (o) => true);
            AggiornaCodiceOrarioDettaglioCommand = new Controlli.Command.DelegateCommand((o) => AggiornaCodiceOrarioDettaglio(), (o) => CanAggiornaCodiceOrarioDettaglio());
            CancellaCodiceOrarioDettaglioCommand = new Controlli.Command.DelegateCommand((o) => CancellaCodiceOrarioDettaglio(), (o) => CanCancellaCodiceOrarioDettaglio());

            ChiudiCommand = new Controlli.Command.DelegateCommand((o) => ChiudiPage(), (o) => true);            
            EsciCommand = new Controlli.Command.DelegateCommand((o) => Esci(), (o) => true);

            ListaCentriCosto = this.provider.CaricaCentriCosto();
        }
        /// <summary>
        /// Rejects a null item, keeps every item when the filter text is null or empty, and
        /// otherwise matches Descrizione ignoring case; for example, with the filter "not" and
        /// Descrizione "Turno Notte", "TURNO NOTTE" contains "NOT", so the item stays.
        /// </summary>
        private bool ListaOrarioFiltroDati(object item)
        {
            GpCodiciOrario password = (GpCodiciOrario)item;
            if (password == null)
                return false;
            //Se il filtro è null o vuoto non filtro e visualizzo tutto
            if (OrarioFiltro != null && !string.IsNullOrEmpty(OrarioFiltro))
                return  password.Descrizione.ToUpper().Contains(OrarioFiltro.ToUpper());
            else
                return true;
        }
        /// <summary>
        /// Called from the list view's Loaded handler. The filter lived on the old view, so after a
        /// reload the list is unfiltered until OrarioFiltro is set again, even though the text is
        /// still stored.
        /// </summary>
        public void CaricaListaGPCodiceOrario()
        {
            // The default view belongs to the collection instance, so a new collection needs bridator
            // view fetched again or the filter would act on the old list.
            ListaGPCodiciOrario = provider.GetListaGPCodiciOrario();
            ListaGPCodiciOrarioView = CollectionViewSource.GetDefaultView(ListaGPCodiciOrario);
        }
        /// <summary>
        /// Opens the single-code editor on this same model, so it edits whatever
        /// GPCodiciOrarioCorrente holds; a list double-click and NuovoCodiceOrario both arrive
        /// here.
        /// </summary>
        public void VediPageUCCodiceOrario()
        {
            InfoPage.VediPage<UCCodiciOrario>(ListaUC, this);            
        }
        /// <summary>
        /// Passes one parameter, Intestazione, and hands over ListaGPCodiciOrario itself rather
        /// than ListaGPCodiciOrarioView; the report window is modal, so this returns only after it
        /// closes.
        /// </summary>
        private void StampaCodiceOrario()
        {
            List<ParametriReport> parametri = new List<ParametriReport>();
            ParametriReport item = new ParametriReport();
            item.Nome = "Intestazione";
            item.Valore = "Stampa codici orari ";
            parametri.Add(item);
            ElsatixRepo repo = new ElsatixRepo("CodiciOrario", ListaGPCodiciOrario, "CodiciOrarioStampa.rdlc", parametri);
            repo.ShowDialog();
        }
        private void NuovoCodiceOrario()
        {
            // The fresh instance has its three switches set to false and no stored Id, so delete,
            // detail and cost-centre stay disabled for it.
            GPCodiciOrarioCorrente = new GpCodiciOrario();
            GPCodiciOrarioCorrente.swArrotondamentoPerDifetto = false;
            GPCodiciOrarioCorrente.swDifferibilita = false;
            GPCodiciOrarioCorrente.swScissioneNotturno = false;
            VediPageUCCodiceOrario();
        }
        /// <summary>
        /// Saving needs only a non-empty Descrizione; the Id is not checked, so the command is
        /// enabled for new and existing codes alike.
        /// </summary>
        private bool CanAggiornaCodiceOrario()
        {
            if (GPCodiciOrarioCorrente == null)
                return false;
            else
                return !string.IsNullOrEmpty(GPCodiciOrarioCorrente.Descrizione);
        }

        /// <summary>
        /// Saves through the provider, then goes back one page with Esci.
        /// </summary>
        private void AggiornaCodiceOrario()
        {            
            provider.AggiornaCodiceOrario(GPCodiciOrarioCorrente);
            this.Esci();
        }
        private bool CanCancellaCodiceOrario()
        {
            if (GPCodiciOrarioCorrente == null)
                return false;
            else
                return !Libreria.FunzioniNumeriche.IsNullOrZero(GPCodiciOrarioCorrente.Id);
        }
        private void CancellaCodiceOrario()
        {
            // Deletes only when the user answers Yes; No is the default result, so the dialog
            // defaults to keeping the record.
            if (MessageBox.Show("Confermi la cancellazione del codice orario?", InfoGlobali.TitoloMessaggio,
              MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaCodiceOrario(GPCodiciOrarioCorrente);
            this.Esci();
        }
        private void DettaglioCodiceOrario()
        {
            // Opens the detail list first, which loads its lines from GPCodiciOrarioCorrente.Id in
            // its Loaded handler; ListaPresenzecodici is assigned afterwards and reaches bound
            // views through its change notification.
            InfoPage.VediPage<UCCodiceOrarioDettaglioVisualizza>(ListaUC, this);
            ListaPresenzecodici = provider.GetCaricaPresenzecodici();
        }
        //--------------------Gestione del dettaglio del codice orario------------
        public void CaricaListaGPCodiceOrarioDettaglio()
        {
            // Needs GPCodiciOrarioCorrente to be set; bridator Id selects which detail lines are
            // loaded.
            ListaGPCodiciOrarioDettaglio = provider.GetListaGPCodiciOrarioDettaglio(GPCodiciOrarioCorrente.Id);
        }
        public void VediPageUCCodiceOrarioDettaglio()
        {
            InfoPage.VediPage<UCCodiceOrarioDettaglio>(ListaUC, this);
        }
        private void NuovoCodiceOrarioDettaglio()
        {
            // GPCodiciOrarioCorrente must be non-null here, or reading its Id throws.
            GPCodiciOrarioDettaglioCorrente = new GpCodiciOrarioDettaglio();
            // Links the new line to the current code through bridator Id.
            GPCodiciOrarioDettaglioCorrente.IdGpCodiciOrario = GPCodiciOrarioCorrente.Id;
            VediPageUCCodiceOrarioDettaglio();
        }
        private bool CanAggiornaCodiceOrarioDettaglio()
        {
            // Saving a line needs IdPresenzeCodici set; the line's own Id is not checked, so new
            // lines qualify.
            if (GPCodiciOrarioDettaglioCorrente == null)
                return false;
            else
                return !Libreria.FunzioniNumeriche.IsNullOrZero(GPCodiciOrarioDettaglioCorrente.IdPresenzeCodici);
        }

        /// <summary>
        /// Saves the line, then Esci leaves the detail editor.
        /// </summary>
        private void AggiornaCodiceOrarioDettaglio()
        {
            provider.AggiornaCodiceOrarioDettaglio(GPCodiciOrarioDettaglioCorrente);
            this.Esci();
        }
        private bool CanCancellaCodiceOrarioDettaglio()
        {
            if (GPCodiciOrarioDettaglioCorrente == null)
                return false;
            else
                return !Libreria.FunzioniNumeriche.IsNullOrZero(GPCodiciOrarioDettaglioCorrente.Id);
        }
        private void CancellaCodiceOrarioDettaglio()
        {
            // Same Yes/No confirmation as for whole codes; answering No leaves the line untouched.
            if (MessageBox.Show("Confermi la cancellazione del dettaglio?", InfoGlobali.TitoloMessaggio,
              MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaCodiceOrarioDettaglio(GPCodiciOrarioDettaglioCorrente);
            this.Esci();
        }
        private void CentroCostoCodiceOrario()
        {
            // Clears the previous pick and makes sure the list exists, then opens the chooser with
            // this model as DataContext, so the values it binds are written to this model's
            // properties.
            CentriCostoCorrente = null;
            if (ListaCentriCosto == null)
                ListaCentriCosto = provider.CaricaCentriCosto();
            //Apro la finestre delle scelte della popup
            WCodiciOrarioCentroCostoScelta p = new WCodiciOrarioCentroCostoScelta();
            p.DataContext = this;
            bool? dialog = p.ShowDialog();
            p.Close();
            // btnOK_Click sets DialogResult to true; closing the window any other way makes
            // ShowDialog return false, and the method stops.
            if (dialog == false)
                return;
            // If OK was pressed with no centre selected, nothing happens. Otherwise, after
            // confirmation, the provider gets the centre Id and the code Id, and the user stays on
            // the current page because Esci is not called.
            if (CentriCostoCorrente != null)
            {
                if (MessageBox.Show("Confermi l'inserimento di questo codice orario a tutti i dipendenti di questo centro di costo?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                provider.AggiornaCodiceOrarioCentroCosto(CentriCostoCorrente.Id, GPCodiciOrarioCorrente.Id);
                System.Windows.MessageBox.Show("Fine aggiornamento.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
        }
        /// <summary>
        /// Leaves the current page through InfoPage.EsciPage; the following Peek throws
        /// InvalidOperationException if ListaUC is left empty.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            UserControl User = ListaUC.Peek();
        }
        /// <summary>
        /// Closes the whole screen by its key "CodiciOrario" through InfoGlobali, however deep
        /// ListaUC has gone.
        /// </summary>
        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("CodiciOrario");
        }
    }
}
