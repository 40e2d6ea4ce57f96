using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Controlli.Command;
using LineeVenditeAcquisti.DataAccess;
using LineeVenditeAcquisti.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;

namespace LineeVenditeAcquisti.VVModel
{
    /// <summary>
    /// One instance serves both the list and the edit page; ItemCorrente is the line being edited
    /// and NuovoItem chooses insert or update on save.
    /// </summary>
    public class LineeVenditeAcquistiVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        private LineeVenditeAcquistiProvider provider;
        private ObservableCollection<Lineavenditeacquisti> listaLnVenditaAcquisti;
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand DuplicaCommand { get; private set; }

        private Lineavenditeacquisti itemcorrente;
        public ObservableCollection<Lineavenditeacquisti> ListaLnVenditaAcquisti
        {
            get { return listaLnVenditaAcquisti; }
            set
            {
                listaLnVenditaAcquisti = value;
                OnPropertyChanged("ListaLnVenditaAcquisti");
            }
        }

        public Lineavenditeacquisti ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        public ObservableCollection<Tabelle> ListaTipoLinea { get; set; }
        public ObservableCollection<Tabelle> ListaCodiciIva { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }

        //indica se stiamo inserendo un nuovo item
        //se sta modificando metto questa variabile a false
        public bool NuovoItem = false;

        //riceve l'istanza della UCFS
        public UCLineeVenditeAcquisti UCFS = null;

        //riceve l'istanza della UCFS gestione
        public UCLineeVenditeAcquistiGestione UCFSG = null;

        public LineeVenditeAcquistiVVM(LineeVenditeAcquistiProvider provider)
        {
            this.provider = provider;
            ListaLnVenditaAcquisti = this.provider.Getlnvenditeacquisti();
            ListaCodiciIva = this.provider.GetCodiciIva();
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);


            ListaTipoLinea = new ObservableCollection<Tabelle>
                {
                    new Tabelle{ Codice ="A",Descrizione ="Acquisti"},
                    new Tabelle{ Codice ="V",Descrizione ="Vendita"},
                };

        }

        /// <summary>
        /// ItemCorrente is never null while the edit page is shown, because Aggiungi, Modifica and
        /// Duplica set it before opening the page.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            //abilita il comando aggiorna solo se la validazione è corretta
            return ItemCorrente.IsValid;
        }
        /// <summary>
        /// A line with Id 0 has not been saved yet, so there is no row to delete.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            bool abilita = false;
            if (ItemCorrente != null)
            {
                //non può cancellare se è una riga nuova
                if (ItemCorrente.Id != 0) abilita = true;
            }
            return abilita;
        }
        private bool AbilitaDuplicaCommand()
        {
            bool abilita = false;
            if (ItemCorrente != null)
            {
                //non può duplicare se è una riga nuova
                if (ItemCorrente.Id != 0) abilita = true;
            }
            return abilita;
        }
        //aggiunge un nuovo item
        public void Aggiungi()
        {
            //===================
            //crea un nuovo item
            //===================
            ItemCorrente = new Lineavenditeacquisti();
            //mette la variabile a true in questo modo sappiamo che stiamo inserendo
            //un nuovo item
            NuovoItem = true;
            //===================
            //FINE crea un nuovo item
            //===================

            //carica la schermata con il nuovo item
            VediPageGestione();
        }

        public void Aggiorna()
        {
            //Controlla se ha aggiornato il DB correttamente
            //e ha restituito true
            if (provider.Aggiorna(ItemCorrente, NuovoItem))
            {
                //esce dalla pagina gestione
                EsciPageGestione();
            }
        }

        public void Cancella()
        {
            // Defaults to No, so pressing Enter does not delete the line.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (provider.Cancella(ItemCorrente))
            {
                //esce dalla pagina gestione
                EsciPageGestione();
            }
        }

        internal void Modifica(object lineaselezionata)
        {
            // Works on a clone so that cancelling the edit page leaves the listed line unchanged.
            ItemCorrente = ((Lineavenditeacquisti)lineaselezionata).Clone() as Lineavenditeacquisti;
            NuovoItem = false;
            //visualizza la pagina gestione 
            VediPageGestione();
        }

        internal void Duplica()
        {
            Lineavenditeacquisti appo = new Lineavenditeacquisti();
            // The copy's Id is cleared, so Aggiorna inserts it and takes the new Id from the saved row.
            appo = (Lineavenditeacquisti)ItemCorrente.Clone();
            appo.Id = 0;
            ItemCorrente = new Lineavenditeacquisti();
            ItemCorrente = appo;
            // After duplicating, the save inserts a new row instead of updating the source line.
            NuovoItem = true;
        }

        /// <summary>
        /// The list is reloaded before going back so that saved or deleted lines show up.
        /// </summary>
        public void EsciPageGestione()
        {
            //Ricarica da database la lista
            ListaLnVenditaAcquisti = provider.Getlnvenditeacquisti();
            //Va alla pagina precedente
            InfoPage.EsciPage(ListaUC);
            //dispone i comandi quando si torna nella pagina
            //evitando errori strani
            AggiornaCommand.Dispose();
            // The commands are disposed here and created again by VediPageGestione, so each
            // opening of the edit page gets a fresh set.
            CancellaCommand.Dispose();
            DuplicaCommand.Dispose();
        }

        public void VediPageGestione()
        {
            // The commands are created before the page is shown, as the properties raise no change
            // and the page's buttons read them once, when it takes this model.
            AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());
            DuplicaCommand = new DelegateCommand((o) => Duplica(), (o) => AbilitaDuplicaCommand());
            //visualizza la pagina
            InfoPage.VediPage<UCLineeVenditeAcquistiGestione>(ListaUC, this);
        }

        public event PropertyChangedEventHandler PropertyChanged;
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
