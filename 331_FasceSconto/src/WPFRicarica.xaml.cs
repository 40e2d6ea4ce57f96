/*
 * A modal dialog that turns a cost percentage and a sale percentage into a value stored in the
 * first discount of the current detail. It works only through the shared model: the constructor
 * zeroes the four fields, the calculation handler fills Acquisto and Vendita, and OK writes
 * Vendita.
 */
using System.Windows;
using System.Windows.Controls;

namespace FasceSconto
{
    /// <summary>
    /// Logica di interazione per WPFRicarica.xaml
    /// </summary>
    public partial class WPFRicarica : Window
    {
        VVModel.FasceScontoVVM model = null;

        public WPFRicarica(VVModel.FasceScontoVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;

            this.model.PercentualeCosto = 0;
            this.model.PercentualeVendita = 0;
            this.model.Acquisto = 0;
            this.model.Vendita = 0;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
           this.txtPercentualeCosto.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // A zero result leaves Sconto01 as it was; any other value requires a current detail
            // on the model.
            if (this.model.Vendita != 0)
            {
                this.model.ItemCorrenteScontiDettaglio.Sconto01 = this.model.Vendita;
            }

            this.Close();
        }

        private void CalcoloPercentuale(object sender, RoutedEventArgs e)
        {
            // Example: PercentualeCosto 20 gives Acquisto 80; PercentualeVendita 10 then gives
            // Vendita 100 - (80 + 8) = 12.
            this.model.Acquisto = 100 - ((100 * this.model.PercentualeCosto) / 100);

            this.model.Vendita = 100 - (this.model.Acquisto + ((this.model.Acquisto * this.model.PercentualeVendita) / 100));
        }
    }
}
