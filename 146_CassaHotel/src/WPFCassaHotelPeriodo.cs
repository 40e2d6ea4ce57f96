/*
 * Lets the user search reservation deposits in a date range, change the amount of rows not yet
 * assigned, and confirm once the model's remaining deposit is not negative. Search, residual
 * calculation and the final cash update are all done by the shared CassaHotelVVM, which is also
 * the DataContext; the window only validates input and orders those calls.
 */
using CassaHotel.VVModel;
using Libreria;
using System;
using System.Linq;
using System.Windows;


namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelPeriodo.xaml
    /// </summary>
    public partial class WPFCassaHotelPeriodo : Window
    {
        private CassaHotelVVM model = null;

        public WPFCassaHotelPeriodo()
        {
            InitializeComponent();
        }
        public WPFCassaHotelPeriodo(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // OK needs a search result with at least one row and a residual of zero or more;
            // otherwise the click is ignored and the window stays open.
            if (model.ListaPrenotazioniAcconti == null || model.ListaPrenotazioniAcconti.Count() == 0) return;

            if (this.model.AccontoResiduo < 0)
                return;



            this.Close();
            this.model.AggiornaCassaAccontiPrenotazioni();
        }


        /// <summary>
        /// Both filter dates must be set and the end may not come before the start; equal dates are
        /// accepted.
        /// </summary>
        private Boolean ControlloDate()
        {
            if (model.DataInizioFiltro.IsNullOrZero() || model.DataFineFiltro.IsNullOrZero()) return false;
            if (model.DataFineFiltro < model.DataInizioFiltro) return false;
            return true;
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            // Cancelling still updates the model, through AggiornaCassaAcconti rather than the
            // reservation-deposit update.
            this.model.AggiornaCassaAcconti();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Clearing the list means OK is refused until a new search fills it.
            this.model.ListaPrenotazioniAcconti = null;
            this.txtDatainizio.Focus();
        }

        private void btnCerca_Click(object sender, RoutedEventArgs e)
        {
            if (!ControlloDate()) return;
            this.model.CercaPrenotazioniAcconto();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (this.listView1.SelectedItem == null) return;
            var voceselezionata = this.listView1.SelectedItem as Model.PrenotazioniAcconti;

            // Rows that already have an attributed amount cannot be edited.
            if (!voceselezionata.ImportoAttribuito.IsNullOrZero()) return;

            var importo = voceselezionata.Importo;

            var inputBox = new Controlli.InputBox("Imposta il valore", Controlli.TipoTexbox.Decimale, 6, 2);
            inputBox.Valore = importo.ToDecimal();
            inputBox.ShowDialog();
            if (inputBox == null || inputBox.DialogResult == false) return;
            voceselezionata.Importo = inputBox.ValoreDecimale;
            // Recomputing here keeps AccontoResiduo in step with the edited amount, which
            // btnOk_Click checks.
            this.model.CalcolaPrenotazioniAccontoResiduo();
            return;
        }
    }
}
