/*
 * Drives a reduced variant of the registry dialog that creates or edits an Anagrafica without any
 * customer/supplier panel. Both constructors assign AnagraficaCorrente and then call PreparaDati,
 * which loads the lookup lists into UCAnagrafica. Saving writes the record straight through
 * GestioneAnagraficaProvider.PutAnagrafica with no duplicate-email or clifor checks. swChiusura
 * and Window_Closing swallow one close request in the same way as the full dialog.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per WPFNuovaAnagraficaContatti.xaml
    /// </summary>
    public partial class WPFNuovaAnagraficaContatti : Window, INotifyPropertyChanged
    {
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

        bool swclientealloggiato;
        public bool swClienteAlloggiato
        {
            get { return swclientealloggiato; }
            set
            {
                swclientealloggiato = value;
                OnPropertyChanged("swClienteAlloggiato");
                // True locks the subject-type combo in UCAnagrafica, and false unlocks it.
                if (value) UCAnagrafica.cmbTiposoggetto.IsEnabled = false;
                else UCAnagrafica.cmbTiposoggetto.IsEnabled = true;
            }
        }

        /// <summary>
        /// While false, Window_Closing cancels the next close and sets it true, so for example the
        /// first title-bar close is ignored and the second one works.
        /// </summary>
        public bool swChiusura { get; set; }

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
        public UCNuovoCliforHotel UNCH;

        public event PropertyChangedEventHandler PropertyChanged;

        public WPFNuovaAnagraficaContatti()
        {
            InitializeComponent();
            AnagraficaCorrente = new Anagrafica();
            // New records default to subject type "05"; an item passed to the other constructor
            // keeps its own type.
            AnagraficaCorrente.TipoSoggetto = "05";
            PreparaDati();
        }

        private void PreparaDati()
        {
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.TuttiSenzaValoreNullo);
            // Unlike the full dialog, the window's DataContext is the record itself, so the XAML
            // binds to record fields rather than to window properties.
            DataContext = AnagraficaCorrente;
            UCAnagrafica.DataContext = AnagraficaCorrente;
            UCAnagrafica.CmbSesso.ItemsSource = ListaSesso;
            UCAnagrafica.CmbTipoindirizzo.ItemsSource = ListaTipiIndirizzi;
            UCAnagrafica.CmbTiposoggetto.ItemsSource = ListaTipoSoggetto;
            UCAnagrafica.CmbComuneNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbComuneDomicilio.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();
            // Focus goes to the first name field once the lists are bound.
            UCAnagrafica.TxtRagionprinevane.Focus();
        }

        public WPFNuovaAnagraficaContatti(Anagrafica item)
        {
            InitializeComponent();
            AnagraficaCorrente = item;
            PreparaDati();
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
            // The flag is set before DialogResult, so the close triggered by DialogResult is not
            // cancelled by Window_Closing.
            swChiusura = true;
            GestioneAnagraficaProvider.PutAnagrafica(AnagraficaCorrente);
            DialogResult = true;
        }

        #region LINK

        private void Window_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            if (!swChiusura)
            {
                // The flag flips here, so only the first close request since the last reset is
                // blocked.
                e.Cancel = true;
                swChiusura = true;
            }
        }

        #endregion
    }
}
