/*
 * Wires the room-arrivals screen buttons to ArriviVVM, which is also the DataContext. Bulk
 * selection, confirming rooms, pre-check-in and exit are each handed to the view model. A
 * double-click on a list row sends that single booking resource in for entry.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Arrivi.Model;
using Arrivi.VVModel;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per UCArriviGestione.xaml
    /// </summary>
    public partial class UCArriviGestione : UserControl
    {
        ArriviVVM model = null;

        public UCArriviGestione()
        {
        }

        public UCArriviGestione(ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        /// <summary>
        /// The `as` cast hands EntrataSingoli the selected row as a Prenotazionirisorse, or null
        /// when nothing is selected or the item is of another type.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.EntrataSingoli(listView1.SelectedItem as Prenotazionirisorse);
        }
        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaEntrataCamere();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTutto(false);
        }

        private void btnTutto_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTutto(true);
        }

        /// <summary>
        /// Runs pre-check-in through the view model for whatever is currently selected there.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.PreCheckin();
        }
    }
}
