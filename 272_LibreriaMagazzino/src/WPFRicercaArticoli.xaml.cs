/*
 * Runs a modal picker over a list of articles that the caller supplies, filtered live by code or
 * by description, and returns the chosen ArticoliRicerca or null. Window_Loaded sorts the list,
 * builds the default collection view and sets the search type before the filter text. Both setters
 * reinstall ListaArticoliViewFiltro, which makes the view re-evaluate every item. The OK button
 * and both double-click handlers store the selection in ArticoloCorrente and close the window.
 */
using Controlli;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.VVModel;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;

namespace LibreriaMagazzino
{
    public partial class WPFRicercaArticoli : Window, INotifyPropertyChanged
    {
        private LibreriaMagazzinoVVM model;
        /// <summary>
        /// Null until Window_Loaded runs. Setting FiltroArticolo or TipoRicercaAnagrafica before
        /// then throws a NullReferenceException in their setters.
        /// </summary>
        public ICollectionView ListaArticoliView;
        private ArticoliRicerca articolocorrente;
        private ObservableCollection<ArticoliRicerca> listaarticoli;
        private string filtroarticolo;
        private Libreria.GestioneTabelle.Tabelle tipoRicercaAnagrafica;
        private string codicearticolo;

        public event PropertyChangedEventHandler? PropertyChanged;

        public ArticoliRicerca ArticoloCorrente { get { return articolocorrente; } set { articolocorrente = value; OnPropertyChanged("ArticoloCorrente"); } }
        public ObservableCollection<ArticoliRicerca> ListaArticoli { get { return listaarticoli; } set { listaarticoli = value; OnPropertyChanged("ListaArticoli"); } }
        public string FiltroArticolo {
            get { return filtroarticolo; }
            set
            {
                filtroarticolo = value;
                // Assigning Filter again, even the same delegate, makes the view re-run the
                // predicate over every item.
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("FiltroArticolo");
            }
        }

        public Libreria.GestioneTabelle.Tabelle TipoRicercaAnagrafica
        {
            get { return tipoRicercaAnagrafica; }
            set
            {
                tipoRicercaAnagrafica = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("TipoRicercaAnagrafica");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiRicerca { get; set; }

        public string CodiceArticolo { get { return codicearticolo; } set { codicearticolo = value; OnPropertyChanged("CodiceArticolo"); } }
        /// <summary>
        /// Null is treated as false, so the plain uppercase description match is used unless this
        /// is true.
        /// </summary>
        public Boolean? swRicercaAvanzataArticoli { get; set; }

        public WPFRicercaArticoli()
        {
            InitializeComponent();
            DataContext = this; 
        }

        /// <summary>
        /// Hides Window.ShowDialog. It returns null when the window is closed through btnEsci or
        /// without a selection, because Window_Loaded clears ArticoloCorrente.
        /// </summary>
        public ArticoliRicerca ShowDialog()
        {
            base.ShowDialog();
            return ArticoloCorrente;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // ListaArticoli must be assigned by the caller before the window loads, or OrderBy
            // throws. Items are ordered by DataFineUtilizzo and then by Descrizione.
            ListaArticoli = new ObservableCollection<ArticoliRicerca>(ListaArticoli.OrderBy(x => x.DataFineUtilizzo).ThenBy(x => x.Descrizione));
            lstArticoli.ItemsSource = ListaArticoli;
            ListaArticoliView = CollectionViewSource.GetDefaultView(ListaArticoli);

            ListaTipiRicerca = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Codice", Id = 0 });
            ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Descrizione", Id = 0 });

            // The search type is set before the filter text because the predicate reads
            // TipoRicercaAnagrafica.Codice as soon as FiltroArticolo is non-empty. Description is
            // the default search.
            TipoRicercaAnagrafica = ListaTipiRicerca[1];
            // Seeds the filter with the code passed in by the caller, so the list opens already
            // narrowed to it.
            FiltroArticolo = CodiceArticolo;

            cmbFiltro.ItemsSource = ListaTipiRicerca;
            ArticoloCorrente = null;

            lstArticoli.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void ListViewRicerca_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
            // A double-click on empty space yields no element and leaves the dialog open.
            if (e.Elemento == null)
                return;

            ArticoloCorrente = e.Elemento as ArticoliRicerca;
            DialogResult = true;
            Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (lstArticoli.SelectedItem == null)
                return;

            ArticoloCorrente = lstArticoli.SelectedItem as ArticoliRicerca;
            DialogResult = true;
            Close();
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoli.SelectedItem == null)
                return;

            ArticoloCorrente = lstArticoli.SelectedItem as ArticoliRicerca;
            DialogResult = true;
            Close();
        }

        /// <summary>
        /// Returns true for every item when the filter text is empty or the search code is neither
        /// "C" nor "D". A null item returns false.
        /// </summary>
        private bool ListaArticoliViewFiltro(object item)
        {
            ArticoliRicerca anagricerca = (ArticoliRicerca)item;

            if (anagricerca == null)
                return false;

            if (!string.IsNullOrEmpty(FiltroArticolo))
            {
                switch (TipoRicercaAnagrafica.Codice)
                {
                    case "C":
                        // Only the filter text is uppercased, so the stored code must already be
                        // uppercase to match. For example, "ab1" becomes "AB1", which matches
                        // "XAB12" but not "xab12".
                        if (!anagricerca.Codice.Contains(FiltroArticolo.ToUpper()))
                            return false;
                        break;
                        case "D":
                        // In the plain mode both sides are uppercased. For example, "vite" matches
                        // "Vite M6".
                        if (!swRicercaAvanzataArticoli.GetValueOrDefault())
                        {
                            if (!anagricerca.Descrizione.ToUpper().Contains(FiltroArticolo.ToUpper()))
                                return false;
                        }
                        else
                            return VarieMagazzino.RicercaParola(anagricerca.Descrizione, FiltroArticolo);
                        // Only reached on the plain path. The advanced branch returns
                        // RicercaParola's result directly.
                        break;
                }
            }

            return true;
        }
        
        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
