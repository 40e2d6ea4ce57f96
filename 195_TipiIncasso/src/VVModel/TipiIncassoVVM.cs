/*
 * Drives the payment-type screens: it loads the records, the sub-account list and two fixed code
 * lists, holds the record being edited, and exposes save and delete commands whose enabling
 * depends on that record. Navigation goes through the ListaUC stack, which the hosting page must
 * create before Aggiungi or Modifica show the editing control and EsciPageGestione leaves it.
 * Saving, deleting and merging call the provider and, on success, reload ListaTipiIncasso from it;
 * NuovoItem tells the provider whether the current record is new.
 */
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Data;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using TipiIncasso.Model;
using DataGrid = Controlli.DataGrid;
using LibreriaContabilita.Model;
using TipiIncasso.DataAccess;
using System;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Input;

namespace TipiIncasso.VVModel
{

    public class TipiIncassoVVM : INotifyPropertyChanged
    {
        #region Variabili
        /// <summary>
        /// Stack of user controls created by the host page, with the list control at the bottom and
        /// the editing control shown above it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private Model.Tipiincassi itemcorrente;

        private ObservableCollection<Tabelle> listatipicbi;

        private TipiIncassoProvider provider;

        //*****************************************
        // Interfaccia INotifyPropertyChanged
        //*****************************************
        public event PropertyChangedEventHandler PropertyChanged;

        #endregion

        #region Inizializzazioni
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        //Prendo l'item corrente
        public Model.Tipiincassi ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;

                OnPropertyChanged("ItemCorrente");
            }
        }

        //Prendo il listato dei tipi cbi
        public ObservableCollection<Tabelle> ListaTipiCBI
        {
            get
            { return listatipicbi; }
            set
            {
                listatipicbi = value;

                OnPropertyChanged("ListaTipiCBI");
            }

        }

        //Lista dei sottoconti per sottoconto contabile
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }

        //Lista Tipi Incasso
        public ObservableCollection<Model.Tipiincassi> ListaTipiIncasso { get; private set; }

        //Lista pagamenti registratore di cassa
        public ObservableCollection<Tabelle> ListaPagRC { get; private set; }

        //Bool Nuovo Item
        public bool NuovoItem = false; //Rimarrà false se si modifica, true se si aggiunge.

        #endregion

        #region INIZIALIZZAZIONI

        //Lista accorpabili per la tabella dei tipi incasso
        private ObservableCollection<Model.Tipiincassi> listaaccorpabili;
        public ObservableCollection<Model.Tipiincassi> ListaAccorpabili
        {
            get
            { return listaaccorpabili; }
            set
            {
                listaaccorpabili = value;

                OnPropertyChanged("ListaAccorpabili");
            }

        }

        public TipiIncassoVVM(TipiIncassoProvider provider)
        {

            this.provider = provider;

            ListaTipiIncasso = this.provider.GetTipiIncasso();
            // Loads the sub-accounts offered by the combo on the editing screen; the arguments are
            // passed to the accounting library as they are.
            ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            ////CREAZIONE LISTA TIPI CBI
            this.ListaTipiCBI = new ObservableCollection<Tabelle>();
            // A blank entry comes first, ahead of the four coded CBI types.
            ListaTipiCBI.Add(new Tabelle());
            ListaTipiCBI.Add(new Tabelle { Codice = "1", Descrizione = "BONIFICO/GIROCONTO" });
            ListaTipiCBI.Add(new Tabelle { Codice = "2", Descrizione = "ASSEGNO CIRCOLARE" });
            ListaTipiCBI.Add(new Tabelle { Codice = "3", Descrizione = "ASSEGNO CIRCOLARE NON TRASFERIBILE" });
            ListaTipiCBI.Add(new Tabelle { Codice = "4", Descrizione = "ASSEGNO QUIETANZA (F.A.D.)" });


            ////CREAZIONE LISTA PAGRC
            this.ListaPagRC = new ObservableCollection<Tabelle>();
            // Starts with a blank entry and a "Non gestito" entry whose code is null, followed by
            // codes 1 to 10 for the cash-register payment field.
            ListaPagRC.Add(new Tabelle());
            ListaPagRC.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaPagRC.Add(new Tabelle { Codice = "1", Descrizione = "Contanti" });
            ListaPagRC.Add(new Tabelle { Codice = "2", Descrizione = "Assegni" });
            ListaPagRC.Add(new Tabelle { Codice = "3", Descrizione = "Credito" });
            ListaPagRC.Add(new Tabelle { Codice = "4", Descrizione = "Carta di credito" });
            ListaPagRC.Add(new Tabelle { Codice = "5", Descrizione = "Corrispettivo non riscosso" });
            ListaPagRC.Add(new Tabelle { Codice = "6", Descrizione = "Ticket" });
            ListaPagRC.Add(new Tabelle { Codice = "7", Descrizione = "Buoni acquisto" });
            ListaPagRC.Add(new Tabelle { Codice = "8", Descrizione = "Buoni omaggio" });
            ListaPagRC.Add(new Tabelle { Codice = "9", Descrizione = "Caparra prec. incassata" });
            ListaPagRC.Add(new Tabelle { Codice = "10", Descrizione = "Bonifico" });

            //Inizializzazione comandi
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        }

        #endregion

        #region COMANDI
        /// <summary>
        /// Save is allowed when the record passes validation and, if it is marked as cash, no other
        /// record in the list is also marked cash. Example: with record Id 3 already cash, editing
        /// Id 5 and ticking cash disables save, while re-saving Id 3 stays allowed because its own
        /// Id is excluded from the search.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {

            var ncontrolli = ItemCorrente.IsValid; //Controllo che non ci siano errori nel model

            if (ItemCorrente != null)

                if (ItemCorrente.swContanti == true)

                    if (ListaTipiIncasso.Where(x => x.swContanti == true && x.Id != ItemCorrente.Id).Count() > 0)
                        ncontrolli = false;

            return ncontrolli;
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;
            return false;
        }

        /// <summary>
        /// An Id of 0 means the record has not been saved yet, so delete stays disabled for new
        /// records.
        /// </summary>
        private bool ControlloCommand()
        {

            //Controllo che l'item sia già salvato
            if (ItemCorrente.Id == 0)
                return false;

            return true;
        }


        //Metodo per aggiornare la stato
        private void AggiornaStato()
        {
            // Tells bindings to re-read the list, because ListaTipiIncasso has a plain private
            // setter that raises no notification when the collection is replaced.
            OnPropertyChanged("ListaTipiIncasso");
        }



        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        #region METODI

        /// <summary>
        /// A fresh record has Id 0, which keeps delete and merge disabled until it is saved.
        /// </summary>
        public void Aggiungi()
        {
            //Creo un nuovo item e vado alla pagina di gestione
            ItemCorrente = new Model.Tipiincassi();
            NuovoItem = true; //Abilito che sia un nuovo item

            VediPageGestione();
        }

        public void Modifica(Model.Tipiincassi item)
        {
            //Prendo l'item selezionato e vado alla pagina di gestione
            ItemCorrente = item;
            // The list's own object is edited in place, so bridator changes show in the list at once.
            NuovoItem = false; //Disabilito che sia un nuovo item

            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // Reloads from the provider before popping the editing control off ListaUC, so the
            // list shows the provider's data rather than the objects edited in place.
            ListaTipiIncasso = provider.GetTipiIncasso(); //Ricarico la tabelle
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCTipiIncassoGestione>(ListaUC, this);
        }

        //Aggiorna le variazioni.
        public void Aggiorna()
        {
            // When the provider reports failure, the editing screen stays open so the record can
            // be corrected.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            EsciPageGestione();
            AggiornaStato();

        }

        //Cancella l'item corrente.
        public void Cancella()
        {
            // Answering No, which is also the default button, leaves everything as it is.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (!provider.Cancella(ItemCorrente))
                return;

            EsciPageGestione();
            AggiornaStato();
        }

        /// <summary>
        /// Lets the user tick other records and merges each of them into the current one. Copies
        /// are made so ticking Selezionato in the dialog does not mark the list's own objects; the
        /// dialog is modal, so the code waits for it, and its cancel button clears every tick,
        /// which makes the method stop before any change.
        /// </summary>
        internal void Accorpa()
        {
            ListaAccorpabili = new ObservableCollection<Tipiincassi>();
            foreach (var item in ListaTipiIncasso.Where(x => x.Id != ItemCorrente.Id))
            {
                Tipiincassi nuovo = new Tipiincassi();
                GestioneDB.CopiaProprieta(item, nuovo);
                ListaAccorpabili.Add(nuovo);
            }
            WPFAccorpa w = new WPFAccorpa(this);
            w.ShowDialog();

            if (ListaAccorpabili.Where(x => x.Selezionato).Count() == 0)
                return;

            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                return;

            Mouse.OverrideCursor = Cursors.Wait;
            // Ticked records are merged one call at a time, passing each ticked Id first and the
            // current record's Id second, and the list is reloaded only after all calls.
            foreach (var item in ListaAccorpabili.Where(x => x.Selezionato))
                provider.Accorpa(item.Id, ItemCorrente.Id);
            ListaTipiIncasso = provider.GetTipiIncasso();
            Mouse.OverrideCursor = Cursors.Arrow;

            System.Windows.MessageBox.Show("Operazione Completata");
        }

        #endregion
    }
}
