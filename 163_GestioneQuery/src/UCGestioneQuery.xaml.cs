/*
 * Shows the main list of saved SQL queries, bound to GestioneQueryVVM, with each button or
 * double-click forwarded to a view model method. Double-clicking a formula decodes it and moves to
 * the run page. The buttons that create a query or fetch queries from the web service appear only
 * in debug mode.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestioneQuery
{
    /// <summary>
    /// Logica di interazione per UCGestioneQuery.xaml
    /// </summary>
    public partial class UCGestioneQuery : UserControl
    {
        private VVModel.GestioneQueryVVM model = null;

        /// <summary>
        /// Leaves model null; the handlers below all call model, which only the other constructor
        /// sets.
        /// </summary>
        public UCGestioneQuery()
        {
            InitializeComponent();
        }

        public UCGestioneQuery(VVModel.GestioneQueryVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("GestioneQuery");
        }

        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            model.EseguiQuery();
        }

        private void listView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With nothing selected there is nothing to load; the selected item is passed on as a
            // Formule.
            if (listView.SelectedItem == null) return;

            model.CaricaQuery(listView.SelectedItem as Model.Formule);
        }

     
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Outside debug mode, the buttons that create or fetch queries and the licence field
            // are hidden.
            if (!Libreria.InfoGlobali.ModalitaDebug)
            {
                btnNuova.Visibility = Visibility.Collapsed;
                btnCarica.Visibility = Visibility.Collapsed;
                lblLicuso.Visibility = Visibility.Collapsed;
                txtLicuso.Visibility = Visibility.Collapsed;
            }
        }

        private void btnNuova_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaQuery();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.GetQueriesLicenza();
        }
    }
}
