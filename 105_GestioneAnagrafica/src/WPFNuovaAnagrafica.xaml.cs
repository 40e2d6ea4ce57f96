/*
 * Drives the dialog that creates or edits a registry record (Anagrafica) and can also register a
 * linked customer/supplier record (ClientiFornitori). The constructors load the lookup lists and
 * bind them to the UCAnagrafica control. Setting swClifor or swRegistraClifor builds one of three
 * clifor panels in gridClifor, chosen by TipoClifor. The Imposta* methods then fill that panel's
 * combos. btnAggiorna_Click runs the checks and saves the registry record, then the clifor and an
 * optional 770 record. swChiusura and Window_Closing together decide whether a close request is
 * let through or swallowed once.
 */
using Libreria;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System.Runtime.ConstrainedExecution;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per WPFNuovaAnagrafica.xaml
    /// </summary>
    public partial class WPFNuovaAnagrafica : Window, INotifyPropertyChanged
    {
        bool swclifor;
        /// <summary>
        /// Setting this also locks the manual register checkbox (swAbilitaRegistraClifor false) and
        /// forwards the value to swRegistraClifor, which builds or clears the clifor panel.
        /// TipoClifor must therefore be set first, because the panel type is chosen from it at that
        /// moment.
        /// </summary>
        public bool swClifor
        {
            get { return swclifor; }
            set
            {
                swclifor = value;
                OnPropertyChanged("swClifor");
                swAbilitaRegistraClifor = false;
                swRegistraClifor = value;
            }
        }
        int tipoclifor;
        public int TipoClifor
        {
            get { return tipoclifor; }
            set
            {
                tipoclifor = value;
                OnPropertyChanged("TipoClifor");
            }
        }
        bool swregistraclifor = false;
        bool swclientealloggiato;
        /// <summary>
        /// True disables the subject-type combo inside UCAnagrafica, and false enables it again.
        /// </summary>
        public bool swClienteAlloggiato
        {
            get { return swclientealloggiato; }
            set
            {
                swclientealloggiato = value;
                OnPropertyChanged("swClienteAlloggiato");
                if (value) UCAnagrafica.cmbTiposoggetto.IsEnabled = false;
                else UCAnagrafica.cmbTiposoggetto.IsEnabled = true;
            }
        }

        /// <summary>
        /// False removes every panel from gridClifor. True calls VisualizzaUCClifor, which adds a
        /// new panel for the current TipoClifor.
        /// </summary>
        public bool swRegistraClifor 
        { 
            get { return swregistraclifor; }
            set
            {
                swregistraclifor = value;
                OnPropertyChanged("swRegistraClifor");
                if (!value) gridClifor.Children.Clear();
                else VisualizzaUCClifor();
            }
        }
        /// <summary>
        /// Read by Window_Closing: while false, the next close request is cancelled and the flag
        /// flips to true, so a second request goes through. For example, on a fresh window the
        /// first click on the title-bar close button is swallowed and the second one closes.
        /// </summary>
        public bool swChiusura { get; set; }

        bool swabilitaregistraclifor = true;
        
        bool? swcontrolliclifor;
        /// <summary>
        /// Nullable: btnAggiorna_Click runs the strict clifor check only when this is exactly true,
        /// so null behaves like false.
        /// </summary>
        public bool? swControlliClifor 
        {
            get { return swcontrolliclifor; }
            set
            {
                swcontrolliclifor = value;
                OnPropertyChanged("swControlliClifor");
            }
        }

        public bool swAbilitaRegistraClifor
        {
            get { return swabilitaregistraclifor; }
            set
            {
                swabilitaregistraclifor = value;
                OnPropertyChanged("swAbilitaRegistraClifor");
            }
        }

        Anagrafica anagraficacorrente;
        public Anagrafica AnagraficaCorrente
        {
            get { return anagraficacorrente; }
            set
            {
                anagraficacorrente = value;
                OnPropertyChanged("AnagraficaCorrente");
            }
        }
        ClientiFornitori cliforcorrente;
        public ClientiFornitori CliforCorrente
        {
            get { return cliforcorrente; }
            set
            {
                cliforcorrente = value;
                OnPropertyChanged("CliforCorrente");
            }
        }

        ObservableCollection<Tabelle> listacolori;
        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        Tabelle colorehtl;
        public Tabelle ColoreHtl
        {
            get { return colorehtl; }
            set
            {
                colorehtl = value;
                OnPropertyChanged("ColoreHtl");
            }
        }

        public ObservableCollection<Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Tabelle> ListaTipoSoggetto { get; set; }
        public ObservableCollection<Tabelle> ListaTipiIndirizzi { get; set; }
        /// <summary>
        /// Kept as a field so btnAggiorna_Click can read the selected colour from the hotel panel
        /// built in VisualizzaUCClifor.
        /// </summary>
        public UCNuovoCliforHotel UNCH;

        public event PropertyChangedEventHandler PropertyChanged;

        public WPFNuovaAnagrafica()
        {
            InitializeComponent();
            // A new record starts with subject type "05"; the constructor taking an item keeps
            // whatever type that item has.
            AnagraficaCorrente = new Anagrafica();
            AnagraficaCorrente.TipoSoggetto = "05";
            PreparaDati();
        }

        /// <summary>
        /// Shared by both constructors, so AnagraficaCorrente must already be assigned before this
        /// runs.
        /// </summary>
        private void PreparaDati()
        {
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.TuttiSenzaValoreNullo);
            CliforCorrente = new ClientiFornitori();
            // The window is bridator own DataContext so the XAML can bind swRegistraClifor and
            // swAbilitaRegistraClifor. The user control gets the record separately.
            DataContext = this;
            // The registry control is bound directly to the record, while the window itself stays
            // bound to its own properties.
            UCAnagrafica.DataContext = AnagraficaCorrente;
            UCAnagrafica.CmbSesso.ItemsSource = ListaSesso;
            UCAnagrafica.CmbTipoindirizzo.ItemsSource = ListaTipiIndirizzi;
            UCAnagrafica.CmbTiposoggetto.ItemsSource = ListaTipoSoggetto;
            UCAnagrafica.CmbComuneNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbComuneDomicilio.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();
            UCAnagrafica.TxtRagionprinevane.Focus();
            // Subscribed only after the first DataContext assignment, so the handler reacts only
            // to later record swaps and not to the initial binding.
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Keeps AnagraficaCorrente pointing at whatever record the control now shows, so that
            // btnAggiorna_Click saves that record.
            AnagraficaCorrente = (Anagrafica)UCAnagrafica.DataContext;
        }

        public WPFNuovaAnagrafica(Anagrafica item)
        {
            InitializeComponent();
            AnagraficaCorrente = item;
            PreparaDati();
        }

        /// <summary>
        /// Always starts from a fresh ClientiFornitori, discarding earlier clifor input. The record
        /// defaults to invoice data sending on and to the first sector flagged swPredefinito, if
        /// one exists. If TipoClifor is not 1, 2 or 3, no panel is added but the new record is
        /// still created.
        /// </summary>
        private void VisualizzaUCClifor()
        {
            swChiusura = true;
            CliforCorrente = new ClientiFornitori();
            Settoriattivita settoriattivita = GestioneAnagraficaProvider.GetSettoriAttivita().Where(x => x.swPredefinito == true).FirstOrDefault();
            ListaColori= GestoreTabelle.GetColori();
            if (settoriattivita != null) CliforCorrente.IdSettoreAttivita = (int)settoriattivita.Id;
            CliforCorrente.swInvioDatiFatture = true;
            switch (TipoClifor)
            {
                case 1:

                    UCNuovoCliforContab nuovoclifor = new UCNuovoCliforContab();
                    nuovoclifor.DataContext = CliforCorrente;
                    ObservableCollection<Tabelle> listatributo = new ObservableCollection<Tabelle>();
                    listatributo = new ObservableCollection<Tabelle>();
                    // A null Codice makes "Non gestito" the entry that leaves the field empty; the
                    // same pattern is used for the next list.
                    listatributo.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
                    listatributo.Add(new Tabelle() { Codice = "1040", Descrizione = "1040" });
                    nuovoclifor.cmbtributo.ItemsSource = listatributo;

                    ObservableCollection<Tabelle> listatracc = new ObservableCollection<Tabelle>();
                    listatracc.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
                    listatracc.Add(new Tabelle() { Codice = "S", Descrizione = "Servizi" });
                    listatracc.Add(new Tabelle() { Codice = "B", Descrizione = "Beni" });
                    nuovoclifor.cmbBlackList.ItemsSource = listatracc;
                    ObservableCollection<Tabelle> lista = GestoreTabelle.GetTabelle(45, OrdineTabelle.Codice);
                    nuovoclifor.cmbCausali770.ItemsSource = lista;
                    // With the accounting panel, registration is fixed and the manual checkbox is
                    // disabled and hidden.
                    cbRegistraClifor.IsEnabled = false;
                    cbRegistraClifor.Visibility = Visibility.Hidden;
                    gridClifor.Children.Add(nuovoclifor);
                    break;
                case 2:
                    // The colour is reset so a new hotel clifor begins with no colour selected.
                    ColoreHtl = null;
                    UNCH = new UCNuovoCliforHotel();
                    UNCH.DataContext = CliforCorrente;
                    UNCH.cmbTipoCliente.ItemsSource = GestoreTabelle.GetTabelle(78, ValoreNullo.TuttiSenzaValoreNullo);
                    UNCH.cmbTipoRapporto.ItemsSource = GestoreTabelle.GetTabelle(79, ValoreNullo.TuttiSenzaValoreNullo);
                    UNCH.cmbColori.ItemsSource = ListaColori;
                    UNCH.cmbColori.SelectedValue = ColoreHtl;
                    gridClifor.Children.Add(UNCH);
                    // Default client and relationship types for hotel clifors are written after
                    // the panel is bound.
                    CliforCorrente.htlTipoCliente = 12971;
                    CliforCorrente.htlTipoRapporto = 12975;
                    break;
                case 3:
                    UCNuovoCliforMagazz cliformag = new UCNuovoCliforMagazz();
                    cliformag.DataContext = CliforCorrente;
                    gridClifor.Children.Add(cliformag);
                    break;
            }
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            swChiusura = true;
            Close();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            swChiusura = true;
            // Strict path: the window stays open (swChiusura false, DialogResult false, then
            // Closing cancels) only when ControlloClifor fails and invoice data sending is on. A
            // failed check with sending off still saves.
            if (swRegistraClifor && swControlliClifor == true)
            {
                if (!Varie.ControlloClifor(AnagraficaCorrente))
                {
                    if (CliforCorrente.swInvioDatiFatture == true)
                    {
                        swChiusura = false;
                        DialogResult = false;
                        return;
                    }
                }
            }
            else if (InfoGlobali.ModuloUtente == 6)
                Varie.ControlloClifor(AnagraficaCorrente);
            
            if (!String.IsNullOrEmpty(AnagraficaCorrente.IndirizzoEmail))
            {
                string emailanag = GestioneAnagraficaProvider.VerificaEmail(AnagraficaCorrente.IndirizzoEmail);
                // Any result other than string.Empty is shown as the record already holding this
                // email; answering No, which is the default button, aborts the save and leaves the
                // window open.
                if (emailanag != string.Empty)
                {
                    if (MessageBox.Show("Indirizzo email già associato all'anagrafica: " + emailanag + "! Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No)
                        return;
                }
            }
            // The registry record is written before the clifor, whose IdAnagrafica and the 770
            // record's IdAnagrafica are then copied from AnagraficaCorrente.Id.
            GestioneAnagraficaProvider.PutAnagrafica(AnagraficaCorrente);
            if (swRegistraClifor)
            {
                // The clifor code comes from the "CLIFOR" numbering series at save time, not when
                // the panel is built.
                CliforCorrente.Codice = Libreria.Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
                CliforCorrente.IdAnagrafica = AnagraficaCorrente.Id;
                // For hotel clifors the colour is taken from the combo's selected item, and only
                // its Descrizione is stored on the clifor.
                if (TipoClifor == 2) ColoreHtl = UNCH.cmbColori.SelectedItem as Tabelle;
                if (ColoreHtl != null) CliforCorrente.htlColoreTableau = ColoreHtl.Descrizione;
                GestioneAnagraficaProvider.PutClientiFornitori(CliforCorrente);
                // A 770 record is written only when RitenutaAcconto is neither null nor zero; it
                // copies the withholding, tax base, VAT and Enasarco fields from the clifor.
                if (!FunzioniNumeriche.IsNullOrZero(CliforCorrente.RitenutaAcconto))
                {
                    //Aggiungo l'anagrafica 770 speciali
                    Anagraficadati770 anag = new Anagraficadati770();
                    anag.IdAnagrafica = AnagraficaCorrente.Id;
                    anag.RitenutaAcconto = CliforCorrente.RitenutaAcconto;
                    anag.BaseImponibile = CliforCorrente.BaseImponibile;
                    anag.CodiceTributo = CliforCorrente.CodiceTributo;
                    anag.IdCodiciIva = CliforCorrente.IdCodiciIva;
                    anag.ContributoCassaPrevidenza = CliforCorrente.ContributoCassaPrevidenza;
                    anag.Enasarco = CliforCorrente.Enasarco;
                    anag.CausalePagamento = CliforCorrente.CausalePagamento;
                    anag.CodiciIvaSpeseAnticipate = CliforCorrente.CodiciIvaSpeseAnticipate;
                    anag.BaseImponibileEnasarco = CliforCorrente.BaseImponibileEnasarco;
                    GestioneAnagraficaProvider.PutAnagrafica770(anag);
                }
            }
            // Setting DialogResult closes the modal window; swChiusura is already true, so Closing
            // does not cancel it.
            DialogResult = true;
        }

        /// <summary>
        /// Requires the hotel panel to be the first child of gridClifor, which means
        /// swRegistraClifor must already be true with TipoClifor 2.
        /// </summary>
        public void ImpostaCanali(ObservableCollection<Tabelle> listacanali)
        {
            UCNuovoCliforHotel nuovoclihotel = gridClifor.Children[0] as UCNuovoCliforHotel;
            nuovoclihotel.cmbTipoCanale.ItemsSource = listacanali;
        }
        
        /// <summary>
        /// Fills the sector combo of the accounting panel (type 1) or the warehouse panel (type 3),
        /// found as the first child of gridClifor. Other types are ignored.
        /// </summary>
        public void ImpostaSettoriAttivita(ObservableCollection<Tabelle> listasettori)
        {
            switch(TipoClifor)
            {
                case 1:
                    UCNuovoCliforContab nuoviclifor = gridClifor.Children[0] as UCNuovoCliforContab;
                    nuoviclifor.cmbSettoreAttivita.ItemsSource = listasettori;
                    break;
                case 3:
                    UCNuovoCliforMagazz nuovocliformag = gridClifor.Children[0] as UCNuovoCliforMagazz;
                    nuovocliformag.cmbSettoreAttivita.ItemsSource = listasettori;
                    break;
            }
        }
        
        /// <summary>
        /// Same lookup as ImpostaSettoriAttivita, applied to the payment terms combo.
        /// </summary>
        public void ImpostaCondizionePagamento(ObservableCollection<Tabelle> listatippag)
        {
            switch (TipoClifor)
            {
                case 1:
                    UCNuovoCliforContab nuoviclifor = gridClifor.Children[0] as UCNuovoCliforContab;
                    nuoviclifor.cmbCondizionePagamento.ItemsSource = listatippag;
                    break;
                case 3:
                    UCNuovoCliforMagazz nuovocliformag = gridClifor.Children[0] as UCNuovoCliforMagazz;
                    nuovocliformag.cmbCondizionePagamento.ItemsSource = listatippag;
                    break;
            }
        }

        /// <summary>
        /// Requires the accounting panel (TipoClifor 1); the same VAT list feeds both the VAT code
        /// combo and the expenses VAT combo.
        /// </summary>
        public void ImpostaCodiciIva(ObservableCollection<Tabelle> listacodiciiva)
        {
            UCNuovoCliforContab nuoviclifor = gridClifor.Children[0] as UCNuovoCliforContab;
            nuoviclifor.cboCodiceiva.ItemsSource = listacodiciiva;
            nuoviclifor.cmbIvaSpese.ItemsSource = listacodiciiva;
        }

        public void ImpostaTipoSoggetto(string tiposoggetto)
        {
            // A null or empty value leaves the record's current subject type unchanged.
            if (!String.IsNullOrEmpty(tiposoggetto))
                AnagraficaCorrente.TipoSoggetto = tiposoggetto;
        }


        #region LINK

        private void Window_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            // The flag is reset to true, so the cancellation applies to this one request only.
            if (!swChiusura)
            {
                e.Cancel = true;
                swChiusura = true;
            }
        }

        #endregion

        /// <summary>
        /// Opens the QR code window modally for the record currently being edited.
        /// </summary>
        private void btnQRCode_Click(object sender, RoutedEventArgs e)
        {
            WPFQrCode wpfqr = new WPFQrCode();
            wpfqr.Anagrafica = AnagraficaCorrente;
            wpfqr.ShowDialog();
        }
    }
}
