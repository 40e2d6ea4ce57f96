/*
 * Holds the state of the workstation settings screen and carries it between the provider, the
 * parameter tables and the user control. The constructor loads every list and the current
 * workstation record at once; if the record is missing it stops early, leaving Postazioni unset.
 * The control then calls LetturaDati on load, SceltaDirectory to pick the copies folder and
 * AggiornaAccessi to save, which writes through the provider and, for module 3, also maintains the
 * station entry in the "ABC" table. Views learn of changes through PropertyChanged.
 */
using System.ComponentModel;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using DatiTerminale.DataAccess;
using LibreriaModelStampe.Model;
using DatiTerminale.Model;
using Libreria;

namespace DatiTerminale.VVModel
{
    public class DatiTerminaleVVM : INotifyPropertyChanged
    {
        private DatiTerminale.Model.Accessi accessicorrente;

        private LibreriaModelStampe.Model.Postazioni postazioni;
        private ObservableCollection<Terminale> listabarcode;

        private ObservableCollection<Postazioni> listapostazioni;
        private DatiTerminaleProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Replaced as a whole when loaded; edits to its fields go through AggiornaStato to refresh
        /// the bindings.
        /// </summary>
        public DatiTerminale.Model.Accessi AccessiCorrente
        {
            get => accessicorrente;
            set
            {
                accessicorrente = value;
                OnPropertyChanged("AccessiCorrente");
            }
        }

        public ObservableCollection<DatiTerminale.Model.Deposito> ListaDepositi { get; set; }

        public ObservableCollection<DatiTerminale.Model.Documentimagazzino> ListaDocumentiMagazzino { get; set; }

        public LibreriaModelStampe.Model.Postazioni Postazioni
        {
            get => postazioni;
            set
            {
                postazioni = value;
                OnPropertyChanged("Postazioni");
            }
        }

        public ObservableCollection<LibreriaModelStampe.Model.Terminale> ListaBarcode
        {
            get => listabarcode;
            set
            {
                listabarcode = value;
                OnPropertyChanged("ListaBarcode");
            }
        }
        public ObservableCollection<Postazioni> ListaPostazioni
        {
            get => listapostazioni;
            set
            {
                listapostazioni = value;
                OnPropertyChanged("ListaPostazioni");
            }
        }
        /// <summary>
        /// Set by the hosting page right after creating the control; LetturaDati reads controls
        /// through it, so it must be assigned before the control's Loaded event fires.
        /// </summary>
        public UCDatiTerminale uct = null;

        public DatiTerminaleVVM(DatiTerminaleProvider provider)
        {
            this.provider = provider;
            ListaDepositi = provider.GetDepositi();
            ListaDocumentiMagazzino = provider.GetDocumentiMagazzino();
            // Terminal entries from table "TBC" feed the barcode reader choices, while station
            // entries from table "ABC" are kept to match against this terminal.
            ListaBarcode = TabellaParametri.LetturaTabella<LibreriaModelStampe.Model.Terminale>("TBC", new LibreriaModelStampe.Model.Terminale());
            ListaPostazioni = TabellaParametri.LetturaTabella<LibreriaModelStampe.Model.Postazioni>("ABC", new LibreriaModelStampe.Model.Postazioni());

            if (!GetAccessiCorrente())  //Legge il terminale: se non c'è nel DB --> non c'è il terminale e va chiusa la pagina
            {
                Libreria.InfoGlobali.ChiudiPagina("DatiTerminale");
                return;
            }

            // Looks up this terminal's station entry by name; when none exists, a new one carrying
            // only the terminal name is added to the in-memory list, so AggiornaAccessi has an
            // entry to edit.
            Postazioni = ListaPostazioni.FirstOrDefault(x => x.NomeTerminale == AccessiCorrente.Id);
            if (Postazioni == null)
            {
                Postazioni = new LibreriaModelStampe.Model.Postazioni();
                Postazioni.NomeTerminale = AccessiCorrente.Id;
                ListaPostazioni.Add(Postazioni);
            }
            // With three stored readers the list becomes four, index 0 being null, so the reader
            // choice can be left empty.
            ListaBarcode.Insert(0, null);   //per dargli anche il null
        }
        private void AggiornaStato()
        {
            OnPropertyChanged("AccessiCorrente");
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Loads the record into AccessiCorrente, which notifies bindings, and shows an error
        /// message and returns false when the provider finds none.
        /// </summary>
        public bool GetAccessiCorrente()
        {
            bool retVal = true;
            AccessiCorrente = provider.GetAccessiCorrente();
            if (AccessiCorrente == null)
            {
                MessageBox.Show("Errore nella lettura dei dati del terminale!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                retVal = false;
            }
            return retVal;
        }
        /// <summary>
        /// Saves the edited record and then calls ChiudiPagina for this page in both branches.
        /// </summary>
        internal void AggiornaAccessi()
        {
            if (Libreria.InfoGlobali.ModuloUtente == 3) //Se 3: aggiorna anche la postazione del terminale
            {
                // The station entry ties this terminal to the barcode reader chosen in the combo.
                Postazioni.Codice = AccessiCorrente.NomeScanner;
                //Vuol dire che sto modificando la postazione e non ero su una pregressa
                if (string.IsNullOrEmpty(Postazioni.Codice))
                {
                    // Looks up the entry again by terminal name; with an empty Codice, any stored
                    // entry is deleted and bridator code cleared, so no station row is written below.
                    Postazioni = ListaPostazioni.FirstOrDefault(x => x.NomeTerminale == AccessiCorrente.Id);
                    if (Postazioni != null)  //se esiste già una postazione per il terminale
                    {
                        TabellaParametri.CancellaTabella(Postazioni.Id);
                        Postazioni.Codice = string.Empty;
                    }
                }

                // The workstation record is saved before the station table is touched, whatever
                // happened to the station entry.
                provider.AggiornaAccessi(AccessiCorrente);
                // An entry whose code is empty, whether never set or just deleted, is not written
                // to the table.
                if(!string.IsNullOrEmpty(Postazioni.Codice))
                    TabellaParametri.AggiornaTabella<Postazioni>(Postazioni, "ABC");
                // Reloading from "ABC" replaces the in-memory list so it matches the table after
                // the delete or update.
                ListaPostazioni = TabellaParametri.LetturaTabella<LibreriaModelStampe.Model.Postazioni>("ABC", new LibreriaModelStampe.Model.Postazioni());
            }
            else
                provider.AggiornaAccessi(AccessiCorrente);

            Libreria.InfoGlobali.ChiudiPagina("DatiTerminale");
        }

        public void SceltaDirectory()
        {
            // Passes the current path as the starting value and stores whatever comes back.
            AccessiCorrente.PercorsoCopie = Varie.SceltaDirectory(AccessiCorrente.PercorsoCopie);
            // Accessi has no change notification, so the whole property is announced again to
            // refresh the path field.
            AggiornaStato();
        }

        /// <summary>
        /// Adjusts control visibility by user module; modules 3 and 13 keep every field visible.
        /// </summary>
        internal void LetturaDati()
        {
            //per i moduli diversi da 3 e 13 nasconde deposito, lettore barcode, documenti e tastiera touch
            if (Libreria.InfoGlobali.ModuloUtente != 3 && Libreria.InfoGlobali.ModuloUtente != 13)
            {
                // Hidden rather than collapsed, so the layout keeps the space of these fields.
                uct.lblDeposito.Visibility = Visibility.Hidden;
                uct.cmbDeposito.Visibility = Visibility.Hidden;
                uct.lblBarcode.Visibility = Visibility.Hidden;
                uct.cmbLettoreBarcode.Visibility = Visibility.Hidden;
                uct.lblDocmag.Visibility = Visibility.Hidden;
                uct.cmbDocmag.Visibility = Visibility.Hidden;
                uct.lblDocmagFt.Visibility = Visibility.Hidden;
                uct.cmbDocmagFt.Visibility = Visibility.Hidden;
                uct.cbxTouch.Visibility = Visibility.Hidden;
            }
        }

    }
}
