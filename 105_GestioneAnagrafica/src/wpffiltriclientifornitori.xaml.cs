/*
 * Builds a client/supplier filter from a dialog of combo boxes. On load, CaricaTabelleFiltri
 * creates an empty FiltroClientiFornitori. It then fetches the zone, nation, region, province,
 * activity-sector and agent lists from the data providers, puts a blank entry first in each and
 * binds them to their combos. Each combo's LostFocus handler copies the key of its selected item
 * into the filter, so the filter holds values only for combos the user has left. ShowDialog blocks
 * until the window closes and then hands that same filter object to the caller.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Interaction logic for WPFFiltriClientiFornitori.xaml
    /// </summary>
    public partial class WPFFiltriClientiFornitori : Window, INotifyPropertyChanged
    {
        #region VARIABILI
        VVModel.GestioneAnagraficaVVM model;
        /// <summary>
        /// Filter returned by ShowDialog. It is created in CaricaTabelleFiltri, so it stays null
        /// until the window has loaded, and the LostFocus handlers dereference it on the assumption
        /// that loading came first.
        /// </summary>
        Model.FiltroClientiFornitori filtriclientifornitori;
        System.Collections.ObjectModel.ObservableCollection<Model.Zone> listazone;
        System.Collections.ObjectModel.ObservableCollection<Model.Comuni> listanazioni;
        List<Model.Regioni> listaregioni;
        List<Model.Province> listaprovince;
        System.Collections.ObjectModel.ObservableCollection<Model.Settoriattivita> listasettoriattivita;
        System.Collections.ObjectModel.ObservableCollection<Model.Agenti> listaagenti;
        #endregion

        #region EVENTI
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            CaricaTabelleFiltri();
        }
        #endregion
        #region PROPRIETA
        public Model.FiltroClientiFornitori FiltriClientiFornitori
        {
            get { return filtriclientifornitori; }
            set { filtriclientifornitori = value; OnPropertyChanged("FiltriClientiFornitori"); }
        }

        public System.Collections.ObjectModel.ObservableCollection<Model.Zone> ListaZone
        {
            get { return listazone; }
            set { listazone = value; OnPropertyChanged("ListaZone"); }
        }

        public System.Collections.ObjectModel.ObservableCollection<Model.Comuni> ListaNazioni
        {
            get { return listanazioni; }
            set { listanazioni = value; OnPropertyChanged("ListaNazioni"); }
        }

        public List<Model.Regioni> ListaRegioni
        {
            get { return listaregioni; }
            set { listaregioni = value; OnPropertyChanged("ListaRegioni"); }
        }

        public List<Model.Province> ListaProvince
        {
            get { return listaprovince; }
            set { listaprovince = value; OnPropertyChanged("ListaProvince"); }
        }

        public System.Collections.ObjectModel.ObservableCollection<Model.Settoriattivita> ListaSettoriAttivita
        {
            get { return listasettoriattivita; }
            set { listasettoriattivita = value; OnPropertyChanged("ListaSettoriAttivita"); }
        }

        public System.Collections.ObjectModel.ObservableCollection<Model.Agenti> ListaAgenti
        {
            get { return listaagenti; }
            set { listaagenti = value; OnPropertyChanged("ListaAgenti"); }
        }

        #endregion
        #region COSTRUTTORI
        public WPFFiltriClientiFornitori()
        {
            InitializeComponent();
            // The window binds to its own properties, which is why each setter raises
            // PropertyChanged.
            this.DataContext = this;
            model = new VVModel.GestioneAnagraficaVVM();
        }

        /// <summary>
        /// Hides Window.ShowDialog and discards its bool? result. The filter is returned however
        /// the window was closed, whether through btnEsci or the title bar.
        /// </summary>
        public Model.FiltroClientiFornitori ShowDialog()
        {
            base.ShowDialog();
            return this.FiltriClientiFornitori;
        }
        #endregion
        #region METODI
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Marks the dialog as accepted before closing; the caller of ShowDialog receives the
            // filter either way.
            this.DialogResult = true;
            this.Close();
        }

        public void CaricaTabelleFiltri()
        {
            // Assigns the field rather than the property, so no change notification is raised for
            // FiltriClientiFornitori; any filter from an earlier call is replaced.
            filtriclientifornitori = new Model.FiltroClientiFornitori();
            ListaZone = DataAccess.GestioneAnagraficaProvider.GetZone();
            // A blank item at index 0 lets the user pick "no filter" from each combo. Bridator fields
            // are unset, so choosing it writes the type's default into the filter rather than null
            // or empty.
            ListaZone.Insert(0, new Model.Zone());
            // The ObservableCollection constructor copies the nations into a new collection, so
            // the blank entry goes into that copy. The other lists are the instances the providers
            // returned, and Insert modifies those directly.
            ListaNazioni = new System.Collections.ObjectModel.ObservableCollection<Model.Comuni>(DataAccess.RicercaComuneProvider.GetNazioni());
            ListaNazioni.Insert(0, new Model.Comuni());
            ListaRegioni = DataAccess.RicercaComuneProvider.GetRegioni();
            ListaRegioni.Insert(0, new Model.Regioni());
            ListaProvince = DataAccess.RicercaComuneProvider.GetProvince();
            ListaProvince.Insert(0, new Model.Province());
            ListaSettoriAttivita = DataAccess.GestioneAnagraficaProvider.GetSettoriAttivita();
            ListaSettoriAttivita.Insert(0, new Model.Settoriattivita());
            ListaAgenti = DataAccess.RicercaAgentiProvider.GetAgentiLista();
            ListaAgenti.Insert(0, new Model.Agenti());
            // ItemsSource is also set here in code, pointing at the same collections, so the blank
            // entry is the first choice in every combo.
            cmbZona.ItemsSource = ListaZone;
            cboNazioni.ItemsSource = ListaNazioni;
            cmbRegioni.ItemsSource = ListaRegioni;
            cmbProvince.ItemsSource = ListaProvince;
            cmbAttivita.ItemsSource = ListaSettoriAttivita;
            cmbAgente.ItemsSource = ListaAgenti;
        }
        #endregion 
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Raises the event only when a handler is attached; the name passed must match a property
        /// for bindings to refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #region GESTIONE FOCUS
        /// <summary>
        /// SelectedItem is null only when nothing is selected. Choosing the blank first entry takes
        /// the first branch and copies that entry's own Id.
        /// </summary>
        private void cmbAgente_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbAgente.SelectedItem != null)
                FiltriClientiFornitori.IdAgente = (cmbAgente.SelectedItem as Model.Agenti).Id;
            else
                FiltriClientiFornitori.IdAgente = null;
        }

        /// <summary>
        /// Zones are matched by their Codice text, and no selection stores an empty string rather
        /// than null, unlike the Id-based fields.
        /// </summary>
        private void cmbZona_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbZona.SelectedItem != null)
                FiltriClientiFornitori.Zona = (cmbZona.SelectedItem as Model.Zone).Codice;
            else
                FiltriClientiFornitori.Zona = string.Empty;
        }

        /// <summary>
        /// Nations are Comuni items matched by CodiceCatastale; no selection stores an empty
        /// string.
        /// </summary>
        private void cboNazioni_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cboNazioni.SelectedItem != null)
                FiltriClientiFornitori.Nazione = (cboNazioni.SelectedItem as Model.Comuni).CodiceCatastale;
            else
                FiltriClientiFornitori.Nazione = string.Empty;
        }

        private void cmbRegioni_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbRegioni.SelectedItem != null)
                FiltriClientiFornitori.IdRegione = (cmbRegioni.SelectedItem as Model.Regioni).Id;
            else
                FiltriClientiFornitori.IdRegione = null;
        }

        private void cmbProvince_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbProvince.SelectedItem != null)
                FiltriClientiFornitori.IdProvincia = (cmbProvince.SelectedItem as Model.Province).Id;
            else
                FiltriClientiFornitori.IdProvincia = null;
        }

        /// <summary>
        /// The sector Id is cast to int before it is stored; no selection stores null.
        /// </summary>
        private void cmbAttivita_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbAttivita.SelectedItem != null)
                FiltriClientiFornitori.IdSettoreAttivita = (int)(cmbAttivita.SelectedItem as Model.Settoriattivita).Id;
            else
                FiltriClientiFornitori.IdSettoreAttivita = null;
        }
        #endregion
    }
}
