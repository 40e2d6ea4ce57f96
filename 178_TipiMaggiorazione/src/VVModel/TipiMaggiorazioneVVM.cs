using Controlli.Command;
using Libreria;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Libreria.GestioneTabelle;
using TipiMaggiorazione.DataAccess;

namespace TipiMaggiorazione.VVModel
{
    /// <summary>
    /// View-model shared by the list and the management controls. ItemCorrente is the entry being
    /// edited, and NuovoItem tells the provider whether to insert it or update it.
    /// </summary>
    public class TipiMaggiorazioneVVM : INotifyPropertyChanged
    {

        #region ATTRIBUTI
        //della view-model va inserita la INotifyPropertyCHanged

        public Stack<UserControl> ListaUC;
        private Model.TipiMaggiorazione itemcorrente;
        #endregion

        #region PROPRIETA

        //proprietà che gestiscono i comandi aggiorna e cancella
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;


        //proprietà itemCorrente
        /// <summary>
        /// Proprietà item corrente
        /// </summary>
        public Model.TipiMaggiorazione ItemCorrente
        {
            get
            {
                return itemcorrente;
            }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        //proprietà ListaTipiMaggiorazione
        public ObservableCollection<Model.TipiMaggiorazione> ListaTipiMaggiorazione { get; private set; }

        //proprietà ListaTipi
        public ObservableCollection<Tabelle> ListaTipi { get; set; }

        //VARIABILI PUBBLICHE
        public bool NuovoItem = false;

        #endregion

        #region COSTRUTTORE
        public TipiMaggiorazioneVVM(DataAccess.TipiMaggiorazioneProvider provider)
        {
            //riferimento alla classe provider passata come parametro
            this.provider = provider;
            // The provider hands back bridator own collection and clears and refills it on every call,
            // so later reloads change this same instance.
            ListaTipiMaggiorazione = this.provider.GetTipiMaggiorazione();

            //creazione dei due comandi tipizzati nel dichiarati nelle proprietà AggiornaCommand, CancellaCommand
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), p => AbilitaAggiornaCommand());
            // Both enabling checks dereference ItemCorrente. They rely on Aggiungi or Modifica
            // setting it before the management control that binds these commands is shown.
            CancellaCommand = new DelegateCommand(o => Cancella(), p => AbilitaCancellaCommand());

            //popola lista classe GestioneTabelle su Descrizione
            this.ListaTipi = new ObservableCollection<Tabelle>();
            // These codes match the cases handled in ModificaTipo and the model's default "M".
            // Tipo is limited to one character.
            this.ListaTipi.Add(new Tabelle { Codice = "M", Descrizione = "MAGGIORAZIONE" });
            this.ListaTipi.Add(new Tabelle { Codice = "S", Descrizione = "STRAORDINARIO" });
        }
        #endregion

        #region FUNZIONI PRIVATE

        private bool AbilitaAggiornaCommand()
        {
            // IsValid is set as a side effect of the model's IDataErrorInfo indexer, so it
            // reflects the most recent validation run by the bindings.
            return ItemCorrente.IsValid;
        }

        //richiamo della funzione di abilitazione commando se ho chiavi precedenti
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;

            return false;
        }

        private bool ControlloCommand()
        {
            // Id 0 is the default of a new, never saved entry, so delete stays disabled for it.
            if (ItemCorrente.Id == 0) return false;

            return true;

        }

        private DataAccess.TipiMaggiorazioneProvider provider;

        /// <summary>
        /// Aggiorna lo stato degli elenchi che dipendono da ItemCorrente
        /// </summary>
        private void AggiornaStato()
        {
            // The setter of ListaTipiMaggiorazione raises nothing, so the change notification is
            // sent from here.
            OnPropertyChanged("ListaTipiMaggiorazione");

        }

        //funzione che genera la PropertyChanged necessaria per aggioranre elementi DataGrid
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                //richiamo la funzione dichiarata in proprietà
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }


        #endregion

        #region COMANDI


        /// <summary>
        /// Comando Aggiungi
        /// </summary>
        public void Aggiungi()
        {
            //avvalora la proprietà itemcorrente con un nuovo item
            ItemCorrente = new Model.TipiMaggiorazione();
            //imposto su vero flag per nuovo
            NuovoItem = true;

            //richiamo il comando per params che inizializza la page di gestione
            VediPageGestione();

        }


        /// <summary>
        /// Comando Modifica
        /// </summary>
        public void Modifica(Model.TipiMaggiorazione item)
        {
            //avvalora la proprietà itemcorrente con l'item selezionato
            ItemCorrente = item;
            //imposto su false flag per nuovo
            NuovoItem = false;

            //richiamo il comando per params che inizializza la page di gestione
            VediPageGestione();
        }

        /// <summary>
        /// The reload replaces every row object, which discards unsaved edits that Modifica's
        /// binding made on the selected row.
        /// </summary>
        public void EsciPageGestione()
        {
            //aggiorno la lista tipi maggiorazione
            ListaTipiMaggiorazione = provider.GetTipiMaggiorazione();

            //richiamo la funzione che mi permette di chiudere la pagina Gestione e mostrarmi quella successiva in lista            
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            //richiamo la funzione che in automatico inizializza la page passata come param
            //e mi aggiunge la page in ListaUC per il foward
            InfoPage.VediPage<UCTipiMaggiorazioneGestione>(ListaUC, this);
        }

        //AGGIORNAMENTO
        /// <summary>
        /// Se agg su db ha esito positivo esce dalla gestione e ricarica gli items da db 
        /// </summary>
        public void Aggiorna()
        {
            //aggiorna db
            if (!provider.Aggiorna(ItemCorrente, NuovoItem)) return;

            //esce e riaggiorna la lista
            EsciPageGestione();

            //aggiorna i riferimenti UI bindati
            AggiornaStato();
        }


        public void Cancella()
        {
            // No is the default button, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            //richiamo la funzione 
            if (!provider.Cancella(ItemCorrente)) return;

            //aggiorna i riferimenti UI bindati
            EsciPageGestione();
            // Called after the reload in EsciPageGestione, so bindings are notified once the
            // collection holds the new rows.
            AggiornaStato();
        }

        #endregion

        #region FUNZIONI PUBBLICHE
        #endregion
    }
}
