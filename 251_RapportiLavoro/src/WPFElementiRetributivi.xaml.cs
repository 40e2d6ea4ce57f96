/*
 * Edits the pay element of the current pay value, which is bound through the shared view model.
 * Closing with button1 keeps the chosen element, while button2 clears it first. The value label
 * follows the element's calculation type.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using RapportiLavoro.VVModel;
using Libreria;
using RapportiLavoro.Model;
namespace RapportiLavoro
{
    public partial class WPFElementiRetributivi : Window
    {
        RapportiLavoroVVM model;
        public WPFElementiRetributivi(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void button2_Click(object sender, RoutedEventArgs e)
        {
            model.ValorePagaAttivitaCorrente.Elemento = null;
            this.Close();
        }

        private void comboBox1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.ValorePagaAttivitaCorrente.Elemento == null) return;
            // Only the exact text "Quantità" switches the label to quantity. Any other type shows
            // "Valore".
            model.LabelValorePaga = (model.ValorePagaAttivitaCorrente.Elemento.TipoCalcolo == "Quantità") ? "Quantità" : "Valore";
        }

    }
}
