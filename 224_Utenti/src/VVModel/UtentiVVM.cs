/*
 * View model shared by the list, detail and group windows of user management. It loads users and
 * profiles from UtentiProvider and exposes commands whose enable checks depend on UtenteCorrente.
 * It switches views by pushing controls onto ListaUC and swapping the child of the parent Grid.
 * Saving, deleting and leaving all end in EsciPageUtenti, which reloads the list and hands the
 * stack to InfoPage.EsciPage. Group editing loads ListaDatabase, asks for a password, then lets
 * WPFAbilitaGruppi save the selected entries.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;


using Libreria;
using Libreria.GestioneTabelle;
using Controlli.Command;


using System.Windows.Controls;

using Utenti.Model;
using Utenti.DataAccess;
using System.Collections;



namespace Utenti.VVModel
{
    public class UtentiVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Page1 creates this stack and pushes the list control onto it, so it must be set before
        /// VediPageUtenti runs.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private UtentiProvider provider;

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand PasswordCommand { get; private set; }
        public DelegateCommand GruppiCommand { get; private set; }

        public ObservableCollection<Utenti.Model.Utenti> ListaUtenti { get; set; }
        public ObservableCollection<ProfiloUtenti> ListaProfili { get; set; }

        private Visibility swvisualeventi;
        public Visibility swVisualEventi
        {
            get
            {
                return swvisualeventi;
            }
            set
            {
                swvisualeventi = value;
                OnPropertyChanged("swVisualEventi");
            }
        }

        private Visibility swvisualhotel;

        public Visibility swVisualHotel
        {
            get
            {
                return swvisualhotel;
            }
            set
            {
                swvisualhotel = value;
                OnPropertyChanged("swVisualHotel");
            }
        }



        private ObservableCollection<Tabelle> listadatabase;
        public ObservableCollection<Tabelle> ListaDatabase
        {
            get
            {
                return listadatabase;
            }
            set
            {
                listadatabase = value;
                OnPropertyChanged("ListaDatabase");
            }
        }

        public UtentiVVM(UtentiProvider provider)
        {
            this.provider = provider;

            ListaUtenti = new ObservableCollection<Utenti.Model.Utenti>();
            ListaUtenti = this.provider.GetUtenti();

            ListaProfili = this.provider.GetProfili();

            // Each command's second delegate decides whether its button is enabled; the groups
            // command is always allowed.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            GruppiCommand = new DelegateCommand(o => GestioneGruppi(), o => true);
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            PasswordCommand = new DelegateCommand(o => AzzeraPsw(), o => AbilitaPasswordCommand());



            // The event and hotel sections are Collapsed unless controlloattivazionemodulo reports
            // the matching module as active.
            swVisualEventi = (Varie.controlloattivazionemodulo(12)) ? Visibility.Visible : Visibility.Collapsed;
            swVisualHotel = (Varie.controlloattivazionemodulo(6)) ? Visibility.Visible : Visibility.Collapsed;
        }

        //metodi per abilitare i comandi
        private bool AbilitaAggiornaCommand()
        {
            if (UtenteCorrente == null) return true;
            //controllo se c'è un errore
            UtenteCorrente.IsDuplicate = false;
            bool isValid = UtenteCorrente.IsValid;

            // Only new users are checked, because an edited user always finds bridator own code in the
            // list. For example, editing "ROSSI" matches itself once.
            if (UtenteCorrente.NuovoUtente) //solo in aggiunta
                if (ListaUtenti.Where(x => x.Codice == UtenteCorrente.Codice).Count() != 0)
                    UtenteCorrente.IsDuplicate = true;


            // IsValid is the value left by the record's last validation-indexer call, so the
            // result follows the most recent binding check.
            return (UtenteCorrente.IsValid == true && UtenteCorrente.IsDuplicate == false);
        }

        private bool AbilitaCancellaCommand()
        {
            if (UtenteCorrente == null) return true;

            // Deletion is offered only for records already saved, not while inserting.
            return (UtenteCorrente.NuovoUtente == false);
        }

        private bool AbilitaPasswordCommand()
        {
            bool isabilito = false;
            // An Id of 0 marks a record not yet saved, so password reset needs a stored user.
            if (UtenteCorrente!= null && UtenteCorrente.Id != 0)
                isabilito = true;

            return isabilito;
        }



        private Utenti.Model.Utenti utentecorrente;

        public Utenti.Model.Utenti UtenteCorrente
        {
            get
            {
                return utentecorrente;
            }
            set
            {
                utentecorrente = value;
                OnPropertyChanged("UtenteCorrente");
            }
        }




        //cambio pagina passo a inserimento
        public void VediPageUtenti()
        {
            //stack
            UserControl ucContenutoVecchio = ListaUC.Peek();
            // The new detail control is bound to this same view model, so edits go straight into
            // UtenteCorrente. The old control must sit directly inside a Grid, because it is
            // swapped out of that Grid's Children.
            UCUtenti ucContenuto = new UCUtenti(this);
            //aggiungo elemento in stack
            ListaUC.Push(ucContenuto);

            // trovo il mio contenitore
            System.Windows.Controls.Grid griglia = ucContenutoVecchio.Parent as System.Windows.Controls.Grid;
            //cancello la vecchia finestra
            griglia.Children.Remove(ucContenutoVecchio);
            //aggiungo la Nuova
            griglia.Children.Add(ucContenuto);

        }

        //torno alla pagina elenco
        public void EsciPageUtenti()
        {
            // Aggiorno la tabella
            ListaUtenti = provider.GetUtenti();
            // esco
            InfoPage.EsciPage(ListaUC);

        }

        public void Aggiungi()
        {
            //sono in inserimento
            UtenteCorrente = new Utenti.Model.Utenti();
            // Marks the record as an insert, which turns on the duplicate-code check and keeps
            // Codice editable.
            UtenteCorrente.NuovoUtente = true;

            // Defaults to the first loaded profile, and to today's date for the password date.
            UtenteCorrente.IdProfilo = ListaProfili.FirstOrDefault().Id;
            UtenteCorrente.DataPassword = DateTime.Now.Date;

            VediPageUtenti();
        }

        public void Aggiorna()
        {
            // Another row with the same Codice but a different Id blocks the save. For example,
            // editing Id 5 as "ROSSI" while Id 7 is "ROSSI" stops here, whereas Id 5 matching
            // itself passes. A new record keeps Id 0, so any existing match blocks it.
            if (ListaUtenti.Where(x => (x.Codice == UtenteCorrente.Codice) && !(x.Id == UtenteCorrente.Id)).Count() != 0)
            {
                MessageBox.Show("Utente già presente!");
                return;
            }

            // If the save fails, the form stays open so the user can correct the data.
            if (provider.Aggiorna(UtenteCorrente) == false) return;

            EsciPageUtenti();

        }

        public void Cancella()
        {
            //chiedo conferma
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Deletion runs only after a Yes, with No as the default button; a failed delete
            // leaves the form open.
            if (provider.Cancella(UtenteCorrente) == false) return;

            EsciPageUtenti();
        }

        public void AzzeraPsw()
        {
            //chiedo conferma
            if (MessageBox.Show("Confermi l'azzeramento della password?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // The reset is stored by saving the record with a null Password through the same
                // Aggiorna used for edits.
                UtenteCorrente.Password = null;
                provider.Aggiorna(UtenteCorrente);
                MessageBox.Show("Password azzerata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }


        public event PropertyChangedEventHandler PropertyChanged;

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        internal void GestioneGruppi()
        {
            // The database list is loaded for the user's code before the password prompt, so the
            // group window opens on current data.
            ListaDatabase = provider.CaricaDatabase(UtenteCorrente.Codice);

            GestioneAnagrafica.WPFInputPassword wPFPassword;
            wPFPassword = new GestioneAnagrafica.WPFInputPassword("", "");
            wPFPassword.ShowDialog();

            // Cancelling or closing the password dialog returns without showing the group window.
            if ((wPFPassword.DialogResult == null) || (wPFPassword.DialogResult != true)) return;

            WPFAbilitaGruppi wPFAbilitaGruppi = new WPFAbilitaGruppi(this);
              wPFAbilitaGruppi.ShowDialog();
         }

        internal void AggiornaGruppi()
        {
            // Only entries with Selezionato set to true are sent, copied into a new collection.
            provider.AggiornaGruppi(UtenteCorrente.Codice, new ObservableCollection<Tabelle>(ListaDatabase.Where(x => x.Selezionato == true)));
        }
    }
}
