/*
 * Main list screen of the internal-clients module, bound to the ClientiInternoVVM passed in by the
 * page. Toolbar buttons, the search-type combo and a double-click on a row are each handed to one
 * view-model method, which does the actual work. Search is the only logic handled here: the view
 * model finds the client, and this control scrolls the list to it and selects it.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using GestioneAnagrafica.ViewModels;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using System.Timers;
using System.Collections.ObjectModel;
using ClientiInterno.Model;
using ClientiInterno.VVModel;
using ClientiInterno.DataAccess;



namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInterno.xaml
    /// </summary>
    public partial class UCClientiInterno : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model; every handler uses it without a null
        /// check.
        /// </summary>
        ClientiInternoVVM model = null;

        public UCClientiInterno(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The electronic-invoice check button is hidden outside debug mode; Hidden still
            // reserves bridator place in the toolbar.
            if (!InfoGlobali.ModalitaDebug)
                btnCtrFE.Visibility = Visibility.Hidden;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("ClientiInterno");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageStampa();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Passes whatever row is selected, which is null if the double-click lands where no
            // row is selected.
            model.Modifica((ClientiInterno.Model.ClientiInterno)listView1.SelectedItem);
        }

        #region Griglia cursore
        /// <summary>
        /// Nothing happens when the search string is empty or GetCliente returns null. Otherwise
        /// the client's position in the bound collection is used to scroll the list and select that
        /// client.
        /// </summary>
        private void btnRicerca_Click(object sender, RoutedEventArgs e)
        {
            if (String.IsNullOrEmpty(model.StringaVaiA))
                return;
            // The cast requires ItemsSource to be an ObservableCollection of this client type; any
            // other source throws InvalidCastException.
            var items = (ObservableCollection<ClientiInterno.Model.ClientiInterno>)listView1.ItemsSource;
            ClientiInterno.Model.ClientiInterno cliente = model.GetCliente();
            if (cliente == null)
                return;
            // The index comes from the bound collection but is applied to listView1.Items, so both
            // must list the items in the same order.
            int indice = items.IndexOf(cliente);
            listView1.ScrollIntoView(listView1.Items[indice]);
            listView1.SelectedItem = cliente;
        }
        #endregion


        /// <summary>
        /// Any change of search type re-sorts the client list through the view model.
        /// </summary>
        private void cmbTiporicerca_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.OrdinaClienti();
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraClienti();
        }

        private void btnRivalutazione_Click(object sender, RoutedEventArgs e)
        {
            model.clcRivalutazione();
        }

        /// <summary>
        /// A right-click on the print button runs a different action from the left-click, which
        /// opens the print page.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.DescrizioneInterna();
        }

        private void btnDataScadenza_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDataScadenza();
        }

        private void btnCtrFE_Click(object sender, RoutedEventArgs e)
        {
            model.CtrFe();
        }
    }
}
