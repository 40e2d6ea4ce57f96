/*
 * Code-behind for a quote's history list, which mixes contact entries and quote entries bound from
 * the shared PrenotazioniVVM. A double-click opens the entry in the model's editor for its type,
 * and Esci returns to the quote list page.
 */
using System.Windows;
using System.Windows.Input;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniPreventiviStorico.xaml
    /// </summary>
    public partial class UCPrenotazioniPreventiviStorico
    {
        private PrenotazioniVVM model = null;

        public UCPrenotazioniPreventiviStorico()
        {
        }

        public UCPrenotazioniPreventiviStorico(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => InfoPage.CambiaPage<UCPrenotazioniPreventivi>(model.ListaUC, model);

        private void btnContatto_Click(object sender, RoutedEventArgs e) => this.model.NuovoContatto();

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Returns when nothing is selected or the item is not a Preventivistorico.
            if (!(this.listView1.SelectedItem is Preventivistorico selectedItem))
                return;
            // Tipo "C" opens a contact and "P" opens a quote; any other value does nothing.
            if (selectedItem.Tipo == "C")
                this.model.ModificaContatto(selectedItem);
            else if (selectedItem.Tipo == "P")
                this.model.ModificaPreventivo(selectedItem);
        }

        private void btnCambiaStato_Click(object sender, RoutedEventArgs e) => this.model.CambioStatoPreventivo();
    }
}
