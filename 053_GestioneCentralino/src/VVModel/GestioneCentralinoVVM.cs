/*
 * View model for the switchboard screen. Built with a data provider, it holds the filters, lists
 * and current selections for four pages: calls, extensions, wake-ups and configuration. It
 * switches pages by passing ListaUC and itself to InfoPage.CambiaPage. The constructor sets the
 * default filters to the working date and the first call type, fills the room list with a blank
 * first entry, and loads calls at once. Pannello and ListaUC are assigned from outside and must be
 * set before CreaPannello, navigation or the auto-refresh are used. Every write through the
 * provider is followed by a reload of the affected list. An optional two-minute timer reloads
 * calls or wake-ups, depending on the top of ListaUC.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Timers;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using GestioneCentralino.Model;
using GestioneCentralino.DataAccess;
using LibreriaHotel.Model;


namespace GestioneCentralino.VVModel
    {
    public class GestioneCentralinoVVM:Libreria.ZENRELORModel 
        {
        /// <summary>
        /// All reads and writes go through this provider, assigned once in the constructor.
        /// </summary>
        private GestioneCentralinoProvider provider;
        /// <summary>
        /// Assigned from outside. The refresh timer reads its top with Peek, so the stack must not
        /// be empty while refresh is on; Peek on an empty Stack throws InvalidOperationException.
        /// </summary>
        public Stack<UserControl> ListaUC;

        #region Proprieta'
        public Controlli.PannelloBottoni Pannello{get;set;} 

        private Double altezzapannello;
        public Double AltezzaPannello
            {
            get { return altezzapannello; }
            set { altezzapannello = value; this.OnPropertyChanged("AltezzaPannello"); }
            }
        #endregion

        #region GESTIONE TELEFONATE
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipi;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipi
            {
            get { return listatipi; }
            set { listatipi = value; this.OnPropertyChanged("ListaTipi"); }
            }

        /// <summary>
        /// Shared by the calls page and the wake-ups page. Each page navigation resets it to the
        /// first entry of its own list: TLO for calls, SV for wake-ups.
        /// </summary>
        private Libreria.GestioneTabelle.Tabelle tipofiltro;
        public Libreria.GestioneTabelle.Tabelle TipoFiltro
            {
            get { return tipofiltro; }
            set { tipofiltro = value; this.OnPropertyChanged("TipoFiltro"); }
            }

        private int? internoiniziale;
        public int? InternoIniziale
            {
            get { return internoiniziale; }
            set { internoiniziale = value; this.OnPropertyChanged("InternoIniziale"); }
            }

        private int? internofinale;
        public int? InternoFinale
            {
            get { return internofinale; }
            set { internofinale = value; this.OnPropertyChanged("InternoFinale"); }
            }

        private DateTime? datainiziale;
        public DateTime? DataIniziale
            {
            get { return datainiziale; }
            set { datainiziale = value; this.OnPropertyChanged("DataIniziale"); }
            }

        private DateTime? datafinale;
        public DateTime? DataFinale
            {
            get { return datafinale; }
            set { datafinale = value; this.OnPropertyChanged("DataFinale"); }
            }

        /// <summary>
        /// Both switches start as true in the constructor and are passed unchanged to the provider
        /// when calls are loaded.
        /// </summary>
        private bool swsolocamere;
        public bool swSoloCamere
            {
            get { return swsolocamere; }
            set { swsolocamere = value; this.OnPropertyChanged("swSoloCamere"); }
            }

        private bool swescludisenzadurata;
        public bool swEscludiSenzaDurata
            {
            get { return swescludisenzadurata; }
            set { swescludisenzadurata = value; this.OnPropertyChanged("swEscludiSenzaDurata"); }
            }

        private Obvitix datigeneralihotel;
        public Obvitix DatiGeneraliHotel
            {
            get { return datigeneralihotel; }
            set { datigeneralihotel = value; this.OnPropertyChanged("DatiGeneraliHotel"); }
            }

        private ObservableCollection<Telefono> listatelefonate;
        public ObservableCollection<Telefono> ListaTelefonate
            {
            get { return listatelefonate; }
            set { listatelefonate = value; this.OnPropertyChanged("ListaTelefonate"); }
            }
        #endregion

        #region GESTIONE INTERNI
        /// <summary>
        /// Forwards straight to the provider; it does not reload ListaInterni.
        /// </summary>
        internal void AttivaInterno(int interno, bool abilita) {provider.AbilitaInterno(interno,abilita);}

        private ObservableCollection<Interni> listainterni;
        public ObservableCollection<Interni> ListaInterni
            {
            get { return listainterni; }
            set { listainterni = value; this.OnPropertyChanged("ListaInterni"); }
            }

        /// <summary>
        /// Index 0 always holds a blank placeholder room, added in the constructor.
        /// </summary>
        private ObservableCollection<Risorse> listacamere;
        public ObservableCollection<Risorse> ListaCamere
            {
            get { return listacamere; }
            set { listacamere = value; this.OnPropertyChanged("ListaCamere"); }
            }

        private Model.Telefono telefonatacorrente;
        public Model.Telefono TelefonataCorrente
            {
            get { return telefonatacorrente; }
            set { telefonatacorrente = value; this.OnPropertyChanged("TelefonataCorrente"); }
            }

        private Model.Interni internocorrente;
        public Model.Interni InternoCorrente
            {
            get { return internocorrente; }
            set { internocorrente = value; this.OnPropertyChanged("InternoCorrente"); }
            }

        /// <summary>
        /// Shared edit-mode flag for extensions and wake-ups. The add and modify methods set it to
        /// true; the page-loading methods set it back to false.
        /// </summary>
        private bool swmodificabile;
        public bool swModificabile
            {
            get { return swmodificabile; }
            set { swmodificabile = value; this.OnPropertyChanged("swModificabile"); }
            }
        #endregion

        #region GESTIONE PIANI TELEFONICI
        private ObservableCollection<Pianitelefonici> listapiani;
        public ObservableCollection<Pianitelefonici> ListaPiani
            {
            get { return listapiani; }
            set { listapiani = value; this.OnPropertyChanged("ListaPiani"); }
            }

        private Pianitelefonici pianocorrente;
        public Pianitelefonici PianoCorrente
            {
            get { return pianocorrente; }
            set { pianocorrente = value; this.OnPropertyChanged("PianoCorrente"); }
            }
        #endregion

        #region GESTIONE SVEGLIE
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipisveglie;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiSveglie
            {
            get { return listatipisveglie; }
            set { listatipisveglie = value; this.OnPropertyChanged("ListaTipiSveglie"); }
            }

        private ObservableCollection<Telefono> listasveglie;
        public ObservableCollection<Telefono> ListaSveglie
            {
            get { return listasveglie; }
            set { listasveglie = value; this.OnPropertyChanged("ListaSveglie"); }
            }

        private Model.Telefono svegliacorrente;
        public Model.Telefono SvegliaCorrente
            {
            get { return svegliacorrente; }
            set { svegliacorrente = value; this.OnPropertyChanged("SvegliaCorrente"); }
            }
        #endregion

        #region REFRESH AUTOMATICO
        private bool swabilitarefresh;
        public bool swAbilitaRefresh
            {
            get { return swabilitarefresh; }
            // The timer is created on the first enable only and keeps a 120000 ms interval, so
            // re-enabling restarts the same instance and the Elapsed handler is attached once.
            // Disabling stops the timer but keeps it. The constructor sets this to false, so no
            // timer exists until refresh is turned on.
            set 
                { 
                swabilitarefresh = value;
                if (swabilitarefresh)
                    {
                    if (timerrefresh == null)
                        {
                        timerrefresh = new System.Timers.Timer();
                        timerrefresh.Interval = 120000;  // 120 *1000 = 2 minuti
                        timerrefresh.Elapsed += new ElapsedEventHandler(timerrefresh_Elapsed);
                        }
                    timerrefresh.Start();
                    }
                else
                    { if (timerrefresh != null) timerrefresh.Stop(); }
                this.OnPropertyChanged("swAbilitaRefresh"); 
                }
            }

        private System.Timers.Timer timerrefresh;
        /// <summary>
        /// System.Timers.Timer raises Elapsed on a thread-pool thread. Any top page other than the
        /// calls page triggers a wake-up reload, including the extensions and configuration pages.
        /// </summary>
        private void timerrefresh_Elapsed(object sender, ElapsedEventArgs e)
            {
            if (ListaUC.Peek() is UCGestioneCentralino) CaricaTelefonate();
            else CaricaSveglie();
            }
        #endregion

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> reparti;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> Reparti
            {
            get { return reparti; }
            set { reparti = value; this.OnPropertyChanged("Reparti"); }
            }

        #region COSTRUTTORE
        /// <summary>
        /// Order matters here. DatiGeneraliHotel must be loaded before the dates, because both
        /// dates are read from its DataLavoro. TipoFiltro must be set before CaricaTelefonate,
        /// which otherwise returns without loading.
        /// </summary>
        public GestioneCentralinoVVM(GestioneCentralinoProvider provider)
            {        
            this.provider = provider;

            //---------- RECUPERO DATI DEL DG -------------
            this.DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();

            //---------- GESTIONE TELEFONATE----------------------
            this.swSoloCamere = true;
            this.swEscludiSenzaDurata = true;
            this.swAbilitaRefresh = false;

            this.ListaTipi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            this.ListaTipi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "TLO", Descrizione = "USCITA" });
            this.ListaTipi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "TLI", Descrizione = "INGRESSO" });

            // SV is the catch-all entry, labelled TUTTE, and is the default wake-up filter.
            this.ListaTipiSveglie = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            this.ListaTipiSveglie.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "SV", Descrizione = "TUTTE" });
            this.ListaTipiSveglie.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "SVA", Descrizione = "ATTIVAZIONE" });
            this.ListaTipiSveglie.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "SVC", Descrizione = "CANCELLAZIONE" });
            this.ListaTipiSveglie.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "SVI", Descrizione = "INOLTRO" });

            //---------- INIZIALIZZAZIONE DATE---------------------------           
            this.DataIniziale = this.DatiGeneraliHotel.DataLavoro;
            this.DataFinale = this.DatiGeneraliHotel.DataLavoro;

            //---------- INIZIALIZZAZIONE COMBOBOX-----------------------
            this.ListaCamere = provider.CaricaCamere();
            // The blank entry lets the user choose no room; Interni.Risorsa turns it into
            // IdRisorsa null.
            this.ListaCamere.Insert(0, new Model.Risorse() { Id = 0, Codice = "" });


            //---------- RICHIAMO PAGINA TELEFONATE---------------------             
            this.TipoFiltro = this.ListaTipi[0];
            this.Reparti = provider.GetReparti();
            this.CaricaTelefonate();
            }
        #endregion

        #region TELEFONATE
        internal void CaricaTelefonate()
            {
            // With no type selected, the current list is left untouched.
            if (this.TipoFiltro == null) return;

            this.ListaTelefonate = provider.CaricaTelefonate(this.TipoFiltro.Codice, this.InternoIniziale, this.InternoFinale, this.DataIniziale, this.DataFinale, this.swSoloCamere, this.swEscludiSenzaDurata);
            }

        internal void Esci()
            {
            Libreria.InfoGlobali.ChiudiPagina("GestioneCentralino");
            }

        /// <summary>
        /// Requires Pannello to be assigned. It empties the panel before adding the four buttons,
        /// so repeated calls do not duplicate them.
        /// </summary>
        internal void CreaPannello()
            {
            this.Pannello.Svuota();
            if (this.Pannello.Visibility == System.Windows.Visibility.Collapsed) this.Pannello.Visibility = System.Windows.Visibility.Visible;
            this.Pannello.BottoneAttivo = "";

            this.Pannello.AggiungiBottone("Telefonate", RichiamoTelefonate);
            this.Pannello.AggiungiBottone("Interni", RichiamoInterni);
            this.Pannello.AggiungiBottone("Sveglie", RichiamoSveglie);
            this.Pannello.AggiungiBottone("Configurazione", RichiamoConfigurazione);
            }

        private void RichiamoTelefonate()
            {
            this.TipoFiltro = this.ListaTipi[0];
            Libreria.InfoPage.CambiaPage<UCGestioneCentralino>(this.ListaUC, this);
            }

        internal void StampaTelefonate()
            {
            // Default print order is by extension, then by time within each extension.
            ObservableCollection<Telefono> ordinata = new ObservableCollection<Telefono>(this.ListaTelefonate.OrderBy(o => o.Interno).ThenBy(o => o.DataOra));

            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            // No is the default button and keeps the order above; Yes re-sorts by time only;
            // Cancel restores the cursor and prints nothing.
            MessageBoxResult scelta= MessageBox.Show("Ordinamento cronologico?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel,MessageBoxImage.Question, MessageBoxResult.No);
            if (scelta == MessageBoxResult.Cancel)
                {
                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
                return;
                }
            if (scelta == MessageBoxResult.Yes)
                ordinata = new ObservableCollection<Telefono>(this.ListaTelefonate.OrderBy(o => o.DataOra));



            List<Main.ParametriReport> lpr = new List<Main.ParametriReport>();
            Main.ParametriReport pr = new Main.ParametriReport();
            pr.Nome = "Intestazione1";
            // Any type code other than TLO is labelled as incoming calls.
            pr.Valore = "Lista telefonate " + (this.TipoFiltro.Codice == "TLO" ? "in uscita" : "in ingresso");
            if(!this.DataIniziale.IsNullOrZero()) pr.Valore += " dal " + this.DataIniziale.Value.ToShortDateString();
            if (!this.DataFinale.IsNullOrZero()) pr.Valore += " al " + this.DataFinale.Value.ToShortDateString();
            lpr.Add(pr);       

            pr = new Main.ParametriReport();
            pr.Nome = "Intestazione2";
            pr.Valore = "";
            // Extension bounds that are null or zero are left out of the second header line;
            // "####" prints the number without padding, so 105 gives "105".
            if (!this.InternoIniziale.IsNullOrZero()) pr.Valore += " dall'interno " + this.InternoIniziale.Value.ToString("####");
            if (!this.InternoFinale.IsNullOrZero()) pr.Valore += " all'interno " + this.InternoFinale.Value.ToString("####");
            if (this.swSoloCamere) pr.Valore += " dalle sole camere";
            lpr.Add(pr);

            Main.ElsatixRepo ds = new Main.ElsatixRepo("GestioneCentralino", ordinata, "GestioneCentralinoTelefonate.rdlc", lpr);
            ds.ShowDialog();
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
            }


        /// <summary>
        /// Recomputes the cost from the call's time, number, duration, quantity and current amount.
        /// Importo is assigned only when the value differs, which avoids a needless change
        /// notification. The call is saved in both cases.
        /// </summary>
        public void CalcolaCostoTelefonata(Telefono telefonata)
            {
            decimal? importo = provider.CalcolaCostoTelefonata(this.DatiGeneraliHotel, telefonata.DataOra, telefonata.NumeroTelefono, telefonata.Durata, telefonata.Quantita, telefonata.Importo);
            if (telefonata.Importo.ToDecimal() != importo.ToDecimal()) telefonata.Importo = importo;
            provider.AggiornaTelefonata(telefonata);
            }
        #endregion

        #region INTERNI
        /// <summary>
        /// Also used after every extension write to reload the list, leave edit mode and clear the
        /// selection.
        /// </summary>
        private void RichiamoInterni()
            {
            this.ListaInterni = provider.CaricaInterni();
            this.swModificabile = false;
            this.InternoCorrente = null;

            Libreria.InfoPage.CambiaPage<UCGestioneCentralinoInterni>(this.ListaUC, this);
            }

        internal void AggiungiInterno()
            {
            this.InternoCorrente = new Interni();
            this.swModificabile = true;
            }

        internal void ModificaInterno()
            {
            this.swModificabile = true;
            }

        internal void AggiornaInterno()
            {
            provider.AggiornaInterno(this.InternoCorrente);
            this.RichiamoInterni();
            }

        internal void CancellaInterno()
            {
            if (MessageBox.Show("Confermi la cancellazione dell'interno?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // If the provider reports failure, the page is not reloaded and the current selection
            // stays.
            if (!provider.CancellaInterno(this.InternoCorrente)) return;

            this.RichiamoInterni();
            }

        internal void CreainterniCamere()
            {
            if (MessageBox.Show("Confermi la creazione degli interni di tipo camera?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CreaInterniCamere();
            this.RichiamoInterni();
            }
        #endregion

        #region SVEGLIE
        /// <summary>
        /// TipoFiltro must be set before CaricaSveglie, which reads TipoFiltro.Codice with no null
        /// check.
        /// </summary>
        private void RichiamoSveglie()
            {
            this.TipoFiltro = this.ListaTipiSveglie[0];

            this.CaricaSveglie();
            this.swModificabile = false;
            this.SvegliaCorrente = null;
            Libreria.InfoPage.CambiaPage<UCGestioneCentralinoSveglie>(this.ListaUC, this);
            }

        internal void CaricaSveglie()
            {
            this.ListaSveglie = provider.CaricaSveglie(this.TipoFiltro.Codice, this.InternoIniziale, this.InternoFinale, this.DataIniziale, this.DataFinale);
            }

        /// <summary>
        /// Type 11 creates an activation and leaves DataOra unset, to be filled through DataSveglia
        /// and OraSveglia. Any other value creates a cancellation stamped with the current time.
        /// </summary>
        internal void AggiungiSveglia(int tiposveglia)
            {
            this.SvegliaCorrente = new Telefono();
            this.SvegliaCorrente.TipoSveglia = tiposveglia;
            if (tiposveglia == 11) this.SvegliaCorrente.Tipo = "SVA";
            else
                {
                this.SvegliaCorrente.Tipo = "SVC";
                this.SvegliaCorrente.DataOra = DateTime.Now;
                }
            this.swModificabile = true;
            }

        internal void AggiornaSveglia()
            {
            provider.AggiornaSveglia(this.SvegliaCorrente);
            this.CaricaSveglie();
            // SvegliaCorrente stays the same object with only Interno cleared to 0, so its other
            // fields are kept for the next entry, and validation again reports Interno as
            // required.
            this.SvegliaCorrente.Interno = 0;
            }
        #endregion

        #region CONFIGURAZIONE
        private void RichiamoConfigurazione()
            {
            // The plan list is filled from the provider only when controlloattivazionemodulo(52)
            // returns true. Otherwise it stays empty, but it gets a blank first entry in both
            // cases.
            this.ListaPiani = new ObservableCollection<Pianitelefonici>();
            if (Libreria.Varie.controlloattivazionemodulo(52)) this.ListaPiani = provider.CaricaPianoTelefonici();
            this.ListaPiani.Insert(0, new Pianitelefonici() { Id = 0, Descrizione = "" });

            Libreria.InfoPage.CambiaPage<UCGestioneCentralinoConfigurazione>(this.ListaUC, this);
            }

        internal void AggiornaConfigurazione()
            {
            provider.AggiornaConfigurazione(this.DatiGeneraliHotel);
            }
        #endregion

        #region ADDEBITI
        /// <summary>
        /// The provider fills messaggio, which is then shown and also reaches the caller through
        /// ref. Calls are reloaded afterwards.
        /// </summary>
        internal void AddebitaInCamera(Telefono telefonata, string camera, ref string messaggio)
            {
            provider.AddebitaInCamera(telefonata, camera, ref messaggio);
            MessageBox.Show(messaggio);
            this.CaricaTelefonate();
            }
        #endregion
        }
    }
