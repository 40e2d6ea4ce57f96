/*
 * Main query control that uses the shared view-model as its data context and forwards its events
 * to it: button clicks, a double-click on an article row, and focus loss on the customer field.
 * The exit button closes the whole page by name rather than popping this control from the
 * view-model's stack.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using InterrogazioneListini.Model;
using InterrogazioneListini.VVModel;
using Microsoft.EntityFrameworkCore;
using Libreria;

namespace InterrogazioneListini
{
    /// <summary>
    /// Logica di interazione per UCInterrogazioneListini.xaml
    /// </summary>
    public partial class UCInterrogazioneListini : UserControl
    {
        private InterrogazioneListiniVVM model = null;

        public UCInterrogazioneListini( InterrogazioneListiniVVM model )
        {
            // Required to initialize variables
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("InterrogazioneListini");
        }

        /// <summary>
        /// A double-click passes the currently selected row, cast to ListaArticoli, to the
        /// view-model's sale-price calculation.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // => Inizio Calcolo Prezzo Vendita
            model.CalcoloPrezzoVendita((ListaArticoli)(listView1.SelectedItem));
        }

        /// <summary>
        /// The customer lookup runs each time the field loses focus, even if its value has not
        /// changed.
        /// </summary>
        private void Cliente_LostFocus(object sender, RoutedEventArgs e)
        {
            model.LeggiCliente();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaListiniUC();
        }

        /// <summary>
        /// Only the codes "C" and "F" set the label, to a customer or a supplier caption; any other
        /// code leaves the previous text in place.
        /// </summary>
        private void cmbTipoSoggetto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.TipoSoggetto.Codice == "C")
            { lblTipoSoggetto.Content = "Cliente"; }

            if (model.TipoSoggetto.Codice == "F")
            { lblTipoSoggetto.Content = "Fornit."; }
        }

        private void btnEtichette_Click(object sender, RoutedEventArgs e)
        {
            model.StampaEtichetta();
        }

    }

}
