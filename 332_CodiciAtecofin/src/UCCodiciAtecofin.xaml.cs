/*
 * Each filter handler writes the chosen year, sector or description into the shared view model,
 * asks it to refilter, rebinds the list to the returned collection and selects the first item. The
 * view model builds a new visible collection on each filter, so the list must be rebound after
 * every call rather than keeping the old reference.
 */
using CodiciAtecofin.VVModel;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace CodiciAtecofin
{
    /// <summary>
    /// Interaction logic for UCCodiciAtecofin.xaml
    /// </summary>
    public partial class UCCodiciAtecofin : UserControl
    {
        private CodiciAtecofinVVM model = null;

        /// <summary>
        /// The control keeps the caller's view model and binds to it as bridator DataContext.
        /// </summary>
        public UCCodiciAtecofin(CodiciAtecofinVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("CodiciAtecofin");
        }

        private void FiltraPerAnno(object sender, SelectionChangedEventArgs e)
        {
            // A cleared selection is ignored, since casting a null item to int would throw.
            if (cmbAnno.SelectedItem == null) return;
            model.AnnoFiltro = (int)cmbAnno.SelectedItem;
            listView1.ItemsSource = model.FiltraPerAnno();
            listView1.SelectFirst();
        }

        private void FiltraPerSettore(object sender, SelectionChangedEventArgs e)
        {
            // A null selection becomes a null filter, which Filtra treats the same as an empty
            // one.
            model.SettoreFiltro = (string)cmbSettore.SelectedItem;
            listView1.ItemsSource = model.FiltraPerSettore();
            listView1.SelectFirst();
        }

        private void FiltraPerDescrizione(object sender, TextChangedEventArgs e)
        {
            model.DescrizioneFiltro = txtDescrizione.Text.ToString();
            listView1.ItemsSource = model.FiltraPerDescrizione();
            listView1.SelectFirst();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.Carica();
            // After Carica the visible list is the reloaded data refiltered with the current
            // filters.
            listView1.ItemsSource = model.ListaAtecoVisual;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The spreadsheet import button stays hidden unless the application runs in debug
            // mode.
            if (!InfoGlobali.ModalitaDebug) btnCarica.Visibility = Visibility.Hidden;
        }
    }
}
