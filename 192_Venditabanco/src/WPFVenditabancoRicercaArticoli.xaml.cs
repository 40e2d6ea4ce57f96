/*
 * Modal article picker: the caller fills ListaArticoli, and the window shows it in lstArticoli
 * through the list's default collection view. The user narrows the list by typing FiltroArticolo
 * under one of two search types, code "C" or description "D". Changing either the filter text or
 * the type reassigns the view's Filter, which makes WPF run ListaArticoliViewFiltro again over
 * every item. A double click or Ok stores the chosen row in ArticoloCorrente, and the custom
 * ShowDialog returns it once the modal loop ends. DataContext is the window itself, so the XAML
 * binds to these properties and receives their change notifications.
 */
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.Model;
using Controlli;
using System.ComponentModel;
using Libreria.GestioneTabelle;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Controls;
using Libreria;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per WPFVenditabancoRicercaArticoli.xaml
    /// </summary>
    public partial class WPFVenditabancoRicercaArticoli : Window, INotifyPropertyChanged
    {
        private Venditabanco.VVModel.VenditabancoVVM model;
        /// <summary>
        /// Default view over ListaArticoli, created in Window_Loaded. The FiltroArticolo and
        /// TipoRicercaAnagrafica setters assign its Filter, so they rely on the window having
        /// loaded first.
        /// </summary>
        public ICollectionView ListaArticoliView;
        private ArticoliRicerca articolocorrente;
        public ArticoliRicerca ArticoloCorrente
        {
            get { return articolocorrente; }
            set
            {
                articolocorrente = value;
                OnPropertyChanged("ArticoloCorrente");
            }
        }
        private ObservableCollection<ArticoliRicerca> listaarticoli;
        public ObservableCollection<ArticoliRicerca> ListaArticoli
        {
            get { return listaarticoli; }
            set
            {
                listaarticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }
        private string filtroarticolo;
        public string FiltroArticolo
        {
            get
            { return filtroarticolo; }
            set
            {
                filtroarticolo = value;
                // Assigning Filter, even with the same delegate, makes the view refresh, so the
                // list follows each change of the text.
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("FiltroArticolo");
            }
        }
        private Tabelle tipoRicercaAnagrafica;
        public Tabelle TipoRicercaAnagrafica
        {
            get
            {
                return tipoRicercaAnagrafica;
            }
            set
            {
                tipoRicercaAnagrafica = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("TipoRicercaAnagrafica");
            }
        }
        private ObservableCollection<Tabelle> listatipiricerca;
        public ObservableCollection<Tabelle> ListaTipiRicerca
        {
            get { return listatipiricerca; }
            set
            {
                listatipiricerca = value;
                OnPropertyChanged("ListaTipiRicerca");
            }
        }
        private string codicearticolo;
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set
            {
                codicearticolo = value;
                OnPropertyChanged("CodiceArticolo");
            }

        }
        public WPFVenditabancoRicercaArticoli()
        {
            InitializeComponent();
            DataContext = this;

        }
        /// <summary>
        /// Hides Window.ShowDialog so it can return the selected article. If the user leaves with
        /// Esci, ArticoloCorrente keeps whatever value it had before, which is null unless
        /// something set it.
        /// </summary>
        public ArticoliRicerca ShowDialog()
        {
            base.ShowDialog();
            return ArticoloCorrente;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            lstArticoli.ItemsSource = ListaArticoli;
            // The order matters here: the view must exist before TipoRicercaAnagrafica and
            // FiltroArticolo are set below, because both setters assign its Filter.
            ListaArticoliView = CollectionViewSource.GetDefaultView(ListaArticoli);
            ListaTipiRicerca = new ObservableCollection<Tabelle>();
            ListaTipiRicerca.Add(new Tabelle() { Codice = "C", Descrizione = "Codice", Id = 0 });
            ListaTipiRicerca.Add(new Tabelle() { Codice = "D", Descrizione = "Descrizione", Id = 0 });
            // Description search is the default. CodiceArticolo, set by the caller, becomes the
            // starting filter text, so the list opens already narrowed to it.
            TipoRicercaAnagrafica = ListaTipiRicerca[1];
            FiltroArticolo = CodiceArticolo;
            lstArticoli.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
        /// <summary>
        /// Variant for the Controlli list control, which passes the clicked row in e.Elemento
        /// instead of going through SelectedItem.
        /// </summary>
        private void ListViewRicerca_MouseDoubleClick(object sender, Controlli.ElementoEventArgs e)
        {
            if (e.Elemento == null) return;
            ArticoloCorrente = e.Elemento as ArticoliRicerca;
            this.DialogResult = true;
            this.Close();
        }
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (lstArticoli.SelectedItem == null) return;
            ArticoloCorrente = lstArticoli.SelectedItem as ArticoliRicerca;
            this.DialogResult = true;
            this.Close();
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoli.SelectedItem == null) return;
            ArticoloCorrente = lstArticoli.SelectedItem as ArticoliRicerca;
            this.DialogResult = true;
            this.Close();

        }
        /// <summary>
        /// Keeps every item when the filter text is empty or when the search type is neither "C"
        /// nor "D". Both search types uppercase the filter text and test for substring containment.
        /// For example, with type "D" and text "vite", the description "Vite M6" becomes "VITE M6",
        /// contains "VITE" and is kept. For "C" only the filter text is uppercased, so the article
        /// code is matched as stored.
        /// </summary>
        private bool ListaArticoliViewFiltro(object item)
        {
            ArticoliRicerca articolo = (ArticoliRicerca)item;
            if (articolo == null)
                return false;

            if (!string.IsNullOrEmpty(FiltroArticolo))
            {
                switch (TipoRicercaAnagrafica.Codice)
                {
                    case "C":
                        if (!articolo.Codice.Contains(FiltroArticolo.ToUpper()))
                            return false;
                        break;
                    case "D":
                        if (!articolo.Descrizione.ToUpper().Contains(FiltroArticolo.ToUpper()))
                            return false;
                        break;
                }

            }
            return true;
        }

        #region Gestione Eventi
        public event PropertyChangedEventHandler PropertyChanged;
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

    }
}
