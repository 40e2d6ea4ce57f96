/*
 * View model for the licence-activation screens. It loads the customer for the activation year
 * through AbilitazioneSoftwareProvider, downloads activation data from the activation web service,
 * checks that data against a locally computed code and saves the result through the provider.
 * AttivazioneWeb validates the input and queries the service, then hands off to
 * RegistraAttivazione, which runs its serial, licence and code checks in that order and stops at
 * the first failure with a message box. The licence-management methods share state through
 * LicenzaCorrente, UtenteCorrente and the three Database* selections, so the matching items must
 * be selected before those methods run. Each add or remove updates the bound collection and the
 * provider in the same call, and InfoGlobali.LicenzaUso is global state that is both read and
 * overwritten here.
 */
using AbilitazioneSoftware.DataAccess;
using AbilitazioneSoftware.Model;
using Controlli.Command;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace AbilitazioneSoftware.VVModel
{
    public class AbilitazioneSoftwareVVM : INotifyPropertyChanged
    {
        #region Variabili
        /// <summary>
        /// This navigation stack is passed to InfoPage.VediPage and EsciPage and has no initializer
        /// here, so the owner must assign it before GestioneLicenze or CancellaLicenza runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        private Cliente clientecorrente;
        /// <summary>
        /// This year is passed to GetDatiCliente and to the module download, and AttivazioneWeb
        /// accepts only values from 2012 to 2099.
        /// </summary>
        private int annoattivazione;
        private AbilitazioneSoftwareProvider provider;
        /// <summary>
        /// This is recomputed on each CaricaDatiCliente call from the customer's licence, the debug
        /// flag and the global licence string.
        /// </summary>
        private bool swmodificalicenza;
        #endregion
        #region Evento Modifica Proprietà di tipo (INotifyPropertyChanged)
        public event PropertyChangedEventHandler PropertyChanged;
        #endregion
        #region Proprietà
        public Cliente ClienteCorrente
        {
            get { return clientecorrente; }
            set
            {
                clientecorrente = value;
                OnPropertyChanged("ClienteCorrente");
            }
        }
        public int AnnoAttivazione
        {
            get { return annoattivazione; }
            set
            {
                annoattivazione = value;
                OnPropertyChanged("AnnoAttivazione");
            }
        }
        public bool swModificaLicenza
        {
            get { return swmodificalicenza; }
            set
            {
                swmodificalicenza = value;
                OnPropertyChanged("swModificaLicenza");
            }
        }

        private ObservableCollection<Licenze> listalicenze;
        private Licenze licenzacorrente;
        public ObservableCollection<Licenze> ListaLicenze
        {
            get { return listalicenze; }
            set
            {
                listalicenze = value;
                OnPropertyChanged("ListaLicenze");
            }
        }

        public Licenze LicenzaCorrente
        {
            get{return licenzacorrente;}
            set
            {
                licenzacorrente = value;
                OnPropertyChanged("LicenzaCorrente");
            }
        }

        private ObservableCollection<Gruppo> listadatabase;
        private ObservableCollection<Gruppo> listadatabaselicenza;
        private ObservableCollection<Gruppo> listadatabaseutente;
        public ObservableCollection<Gruppo> ListaDatabase
        {
            get { return listadatabase; }
            set
            {
                listadatabase = value;
                OnPropertyChanged("ListaDatabase");
            }
        }
        
        public ObservableCollection<Gruppo> ListaDatabaseLicenza
        {
            get{return listadatabaselicenza;}
            set
            {
                listadatabaselicenza = value;
                OnPropertyChanged("ListaDatabaseLicenza");
            }
        }

        public ObservableCollection<Gruppo> ListaDatabaseUtente
        {
            get{return listadatabaseutente;}
            set
            {
                listadatabaseutente = value;
                OnPropertyChanged("ListaDatabaseUtente");
            }
        }

        private Gruppo databasecorrente;
        private Gruppo databasecorrentelicenza;
        private Gruppo databasecorrenteutente;

        public Gruppo DatabaseCorrente
        {
            get{return databasecorrente;}
            set
            {
                databasecorrente = value;
                OnPropertyChanged("DatabaseCorrente");
            }
        }

        public Gruppo DatabaseCorrenteLicenza
        {
            get{return databasecorrentelicenza;}
            set
            {
                databasecorrentelicenza = value;
                OnPropertyChanged("DatabaseCorrenteLicenza");
            }
        }

        public Gruppo DatabaseCorrenteUtente
        {
            get{return databasecorrenteutente;}
            set
            {
                databasecorrenteutente = value;
                OnPropertyChanged("DatabaseCorrenteUtente");
            }
        }

        private ObservableCollection<Utenti> listautenti;
        private Utenti utentecorrente;
        public ObservableCollection<Utenti> ListaUtenti
        {
            get{return listautenti;}
            set
            {
                listautenti = value;
                OnPropertyChanged("ListaUtenti");
            }
        }

        public Utenti UtenteCorrente
        {
            get{return utentecorrente;}
            set
            {
                utentecorrente = value;
                OnPropertyChanged("UtenteCorrente");
            }
        }

#endregion

        public bool NuovoItem = false;

        #region Costruttori
        public AbilitazioneSoftwareVVM(AbilitazioneSoftwareProvider provider)
        {
            this.provider = provider;
            // The year must be set before loading, because CaricaDatiCliente passes it to
            // GetDatiCliente.
            AnnoAttivazione = DateTime.Today.Year;
            CaricaDatiCliente();
        }

        #endregion
        
        #region Carica Principali
        internal void CaricaDatiCliente()
        {
            // This assumes GetDatiCliente returns a non-null Cliente, because the next line reads
            // its LicenzaUso.
            ClienteCorrente = provider.GetDatiCliente(AnnoAttivazione);
            // The flag is true when the customer has no licence (LicenzaUso 0), when debug mode is
            // on, or when the global licence string is "9999". For example, with LicenzaUso 1234,
            // debug off and global "1234", the inner test is true and its negation false, so the
            // flag is false.
            if (!(ClienteCorrente.LicenzaUso != 0 && InfoGlobali.ModalitaDebug == false) || InfoGlobali.LicenzaUso == "9999") swModificaLicenza= true;  else swModificaLicenza = false;
        }
        #endregion

        #region Eventi Properties
        protected void OnPropertyChanged(string propertyName)
        {
            // The null check skips raising the event when nothing is subscribed.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
#endregion
        /// <summary>
        /// This takes the licence number as a string, validates it and the year, asks the service
        /// for the activation that matches the stored serial, then downloads the year's modules and
        /// passes both to RegistraAttivazione.
        /// </summary>
        internal void AttivazioneWeb(string licenzauso)
        {
            if (string.IsNullOrEmpty(licenzauso))
            {
                MessageBox.Show("Per l'attivazione è necessario conoscere il numero di licenza d'uso", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            
            // The year must fall within 2012–2099, so 2011 or 2100 stops here before any service
            // call.
            if (AnnoAttivazione < 2012 || AnnoAttivazione > 2099)
            {
                MessageBox.Show("Per l'attivazione/rinnovo è necessario impostare un anno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            var ws = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            var classeattivazione = ws.ScaricaAttivazioneSoftware(licenzauso, ClienteCorrente.Seriale);
            // Any non-empty Errore from the service means failure, and its text is appended to the
            // message.
            if (!string.IsNullOrEmpty(classeattivazione.Errore))
            {
                MessageBox.Show("Attivazione non riuscita " + classeattivazione.Errore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Convert.ToInt32 throws if the licence string is not a whole number, and the module
            // array is copied into a List before it is handed on.
            var listamodulianno = new List<LibreriaWS.WSAttivazioni.ModuliAnno>( ws.ScaricaModuliAnno(Convert.ToInt32(licenzauso), AnnoAttivazione));
            RegistraAttivazione(classeattivazione,listamodulianno);
        }
        
        /// <summary>
        /// The checks run in order (serial, licence change, activation code), and ClienteCorrente
        /// is changed and saved only when all of them pass.
        /// </summary>
        private void RegistraAttivazione(LibreriaWS.WSAttivazioni.Attivazione classeattivazione,List<LibreriaWS.WSAttivazioni.ModuliAnno> listamodulianno)
        {
            if (ClienteCorrente.Seriale != classeattivazione.Seriale)
            {
                MessageBox.Show("Seriale non valido", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Convert.ToInt32 on a null string gives 0, and 0 is treated as meaning no licence has
            // been recorded yet.
            var licenzausokeyone = Convert.ToInt32(InfoGlobali.LicenzaUso);
            // With global licence 100 and customer licence 200 the user is asked to confirm;
            // Cancel returns before anything is written, while OK passes the old and new numbers
            // to AggiornaLicenza.
            if (licenzausokeyone != 0 && ClienteCorrente.LicenzaUso != licenzausokeyone)
            {
                if (MessageBox.Show("Licenza d'uso diversa! Confermi la modifica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Error, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;
                provider.AggiornaLicenza(licenzausokeyone, Convert.ToInt32(classeattivazione.LicenzaUso));
            }
            // This runs before the code check below, so the global licence holds the service's
            // value whether or not that check passes.
            InfoGlobali.LicenzaUso = classeattivazione.LicenzaUso;
            // When no licence was recorded before, the provider's AggiornaReleaseVuota is called
            // with the new licence number.
            if (licenzausokeyone == 0) provider.AggiornaReleaseVuota(Convert.ToInt32(classeattivazione.LicenzaUso));
            var hdinfo = new HardDriveInfo();
            var attivazioneweb = new LibreriaWeb.Attivazione();
            // The locally computed code is built from a copy of the service object including bridator
            // module list; any field left out of the copy would change the result and fail the
            // comparison.
            GestioneDB.CopiaProprieta(classeattivazione,attivazioneweb);
            // Each service module is added to attivazioneweb.ListaModuli, so that list must
            // already exist on a new LibreriaWeb.Attivazione.
            foreach(var intero  in classeattivazione.ListaModuli) attivazioneweb.ListaModuli.Add(intero);
            

            // The code sent by the service must equal the one HardDriveInfo computes from the
            // copy, and a mismatch returns before any customer field changes.
            if(classeattivazione.Codice != hdinfo.CalcolaAttivazione(attivazioneweb))
            {
                MessageBox.Show("Attivazione non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Only these five fields are taken from the service, and NrPostazioni goes through an
            // explicit byte cast.
            ClienteCorrente.LicenzaUso = Convert.ToInt32(classeattivazione.LicenzaUso);
            ClienteCorrente.RagionprineVane = classeattivazione.RagionprineVane;
            ClienteCorrente.NrPostazioni = (byte)classeattivazione.NrPostazioni;
            ClienteCorrente.Attivazione = classeattivazione.Codice;
            ClienteCorrente.swCloud = classeattivazione.swCloud;
            // Saving and then reloading replaces ClienteCorrente with what the provider returns
            // for the year, which raises its change notification.
            provider.AggiornaDatiCliente(ClienteCorrente, classeattivazione.ListaModuli,AnnoAttivazione, listamodulianno, licenzausokeyone);
            ClienteCorrente = provider.GetDatiCliente(AnnoAttivazione);
        }

        internal void GestioneLicenze()
        {
            // The list is loaded before the page is shown, and this view model is passed to
            // VediPage along with the stack.
            ListaLicenze = provider.CaricaLicenze();
            InfoPage.VediPage<UCGestioneLicenze>(ListaUC,this);
        }

        internal void CancellaLicenza()
        {
            // LicenzaCorrente must be selected, and No is the default button, so the dialog
            // defaults to keeping the licence.
            if(MessageBox.Show("Confermi la cancellazione della licenza "+LicenzaCorrente.LicenzaUso+"?","Richiesta conferma",MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaLicenza(LicenzaCorrente.LicenzaUso);
            ListaLicenze = provider.CaricaLicenze();
            // The list is reloaded before the page is left through EsciPage on ListaUC.
            InfoPage.EsciPage(ListaUC);
        }

        internal void NuovaLicenza()
        {
            var winlicenzauso = new Controlli.InputBox("Licenza d'uso",Controlli.TipoTexbox.IntegerBox,10);
            winlicenzauso.ShowDialog();
            // The method returns when the dialog result or the entered value is null.
            if (winlicenzauso.DialogResult == null) return;
            if(winlicenzauso.Valore == null) return;
            var licenzauso = winlicenzauso.ValoreIntero.ToString();
            // The global licence is set from the typed number before the service call, so it keeps
            // that number even when the activation fails.
            InfoGlobali.LicenzaUso = licenzauso;
            var hdinfo = new HardDriveInfo();
            // The serial comes from this machine's HardDriveInfo, not from ClienteCorrente, since
            // the licence being added has no stored customer.
            var seriale = hdinfo.SerialZENRELOR;
            var ws = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            var classeattivazione = ws.ScaricaAttivazioneSoftware(licenzauso, seriale);
            if (!string.IsNullOrEmpty(classeattivazione.Errore))
            {
                MessageBox.Show("Attivazione non riuscita " + classeattivazione.Errore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Modules are requested for DateTime.Today.Year, while AnnoAttivazione is what gets
            // passed to AggiornaDatiCliente.
            var listamodulianno = new List<LibreriaWS.WSAttivazioni.ModuliAnno>( ws.ScaricaModuliAnno(Convert.ToInt32(licenzauso), DateTime.Today.Year));
            
            Cliente cliente = new Cliente();
            cliente.LicenzaUso = Convert.ToInt32(classeattivazione.LicenzaUso);
            cliente.RagionprineVane = classeattivazione.RagionprineVane;
            cliente.NrPostazioni = (byte)classeattivazione.NrPostazioni;
            cliente.Attivazione = classeattivazione.Codice;
            cliente.swCloud = classeattivazione.swCloud;
            // The last argument is 0, the same value RegistraAttivazione passes when no licence
            // was recorded before.
            provider.AggiornaDatiCliente(cliente, classeattivazione.ListaModuli,AnnoAttivazione, listamodulianno,0);

            ListaLicenze = provider.CaricaLicenze();
        }

        internal void CaricaDatabaseLicenza()
        {
            // This loads every database plus the ones linked to the selected licence, so
            // LicenzaCorrente must not be null.
            ListaDatabase = provider.CaricaDatabase();
            ListaDatabaseLicenza = provider.CaricaDatabaseLicenza(LicenzaCorrente.LicenzaUso);
        }

        internal void AggiornaGruppoLicenza()
        {
           // Duplicates are found by Nome, so adding a group already listed does nothing on screen
           // or in the provider.
           if(ListaDatabaseLicenza.FirstOrDefault(x=>x.Nome == DatabaseCorrente.Nome) != null) return;
            ListaDatabaseLicenza.Add(new Gruppo { Nome = DatabaseCorrente.Nome });
            // The null user argument is what separates this licence-level call from
            // AggiornaGruppoUtente, which passes the user code.
            provider.AggiornaGruppoLicenza(LicenzaCorrente.LicenzaUso,DatabaseCorrente.Nome,null);
        }

        internal void CancellaGruppoLicenza()
        {
            // There are no null checks here, so a licence and a group in the licence list must
            // both be selected.
            provider.CancellaGruppoLicenza(LicenzaCorrente.LicenzaUso,DatabaseCorrenteLicenza.Nome,null);
            ListaDatabaseLicenza.Remove(DatabaseCorrenteLicenza);
        }

        internal void AggiornaGruppoUtente()
        {
            if(UtenteCorrente == null) return;
            // The group comes from the licence list selection rather than from ListaDatabase, and
            // a name already in the user list is skipped.
            if(ListaDatabaseUtente.FirstOrDefault(x=>x.Nome == DatabaseCorrenteLicenza.Nome) != null) return;
            ListaDatabaseUtente.Add(new Gruppo { Nome = DatabaseCorrenteLicenza.Nome });
            provider.AggiornaGruppoLicenza(LicenzaCorrente.LicenzaUso,DatabaseCorrenteLicenza.Nome,UtenteCorrente.Codice);
        }

        internal void CancellaGruppoUtente()
        {
            // This needs a selected user and a selected group in the user list, because neither is
            // checked for null.
            provider.CancellaGruppoLicenza(LicenzaCorrente.LicenzaUso,DatabaseCorrenteUtente.Nome,UtenteCorrente.Codice);
            ListaDatabaseUtente.Remove(DatabaseCorrenteUtente);
        }
        
        internal void CaricaDatabaseUtente()
        {
            // This replaces the whole user group list for the selected licence and user.
            ListaDatabaseUtente = provider.CaricaDatabaseUtente(LicenzaCorrente.LicenzaUso,UtenteCorrente.Codice);
        }

        internal void CaricaUtenti()
        {
            ListaUtenti = provider.CaricaUtenti(LicenzaCorrente.LicenzaUso);
            // This picks the first user, or null when the list is empty, in which case
            // AggiornaGruppoUtente returns early.
            UtenteCorrente = ListaUtenti.FirstOrDefault();
        }
    }
}
