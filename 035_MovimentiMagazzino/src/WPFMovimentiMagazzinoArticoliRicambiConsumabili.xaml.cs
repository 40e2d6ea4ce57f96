/*
 * Dialog for choosing a spare part or consumable. The Cra control edits the model's Cra object,
 * and each time it loses focus, model.LeggiRicambi reloads the spare list. Double-clicking a row
 * that has a sellable article id passes that row's CodiceSi to model.ImpostaCodiceArticolo and
 * closes the window, so the choice reaches the caller through the shared model.
 */
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for WPFMovimentiMagazzinoArticoliRicambiConsumabili.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliRicambiConsumabili : Window
    {
        ArticoliSostitutivi articoloselezionato = null;
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoArticoliRicambiConsumabili()
        {
        }

        /// <summary>
        /// The Cra control gets the model's Cra object as bridator own data context and is refreshed so
        /// it shows that object at once.
        /// </summary>
        public WPFMovimentiMagazzinoArticoliRicambiConsumabili(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            Cra.DataContext = this.model.Cra;
            Cra.AggiornaDataContext();
        }

        /// <summary>
        /// Hides Window.ShowDialog so that it returns articoloselezionato once the modal window
        /// closes.
        /// </summary>
        public new ArticoliSostitutivi ShowDialog()
        {
            base.ShowDialog();
            return articoloselezionato;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        /// <summary>
        /// The list is read again whenever focus leaves Cra, so edits there drive what lstRicambi
        /// shows.
        /// </summary>
        private void Cra_LostFocus(object sender, RoutedEventArgs e)
        {
            model.LeggiRicambi();
        }

        private void lstRicambi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Articoliricambiconsumabili itemricambio = (Articoliricambiconsumabili)lstRicambi.SelectedItem;
            if (itemricambio == null) return;

            // Rows whose IdArticoloVendibile is null or zero are ignored, and the dialog stays
            // open.
            if (!FunzioniNumeriche.IsNullOrZero(itemricambio.IdArticoloVendibile))
            {
                model.ImpostaCodiceArticolo(itemricambio.CodiceSi);
                Close();
            }
                
        }
    }
}
