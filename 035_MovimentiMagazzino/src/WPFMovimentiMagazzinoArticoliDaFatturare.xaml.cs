/*
 * Dialog that shows the articles to invoice, bound to the view-model passed by the caller. It has
 * no logic of its own beyond recording the user's choice: OK sets DialogResult to true and Exit
 * sets it to false, and the caller reads that once the window has closed.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using LibreriaMagazzino;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoArticoliDaFatturare.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliDaFatturare : Window
    {
        /// <summary>
        /// Stays null unless the constructor that takes a model is used; it is kept only so the
        /// data context can be set.
        /// </summary>
        private VVModel.MovimentiMagazzinoVVM model = null;

        //----------------------------------------------------------------------
        // COSTRUTTORI
        //----------------------------------------------------------------------
        public WPFMovimentiMagazzinoArticoliDaFatturare()
        {
        }

        public WPFMovimentiMagazzinoArticoliDaFatturare(VVModel.MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        //----------------------------------------------------------------------

        public void ShowDialog()
        {
            // Opens the window modally through the base method. The bool it returns is discarded
            // here, so the caller has to read DialogResult afterwards.
            base.ShowDialog();
        }

        //----------------------------------------------------------------------
        // ROUTINE
        //----------------------------------------------------------------------

        //----------------------------------------------------------------------
        // EVENTI LETTURE SCRITTURA
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // An explicit false lets the caller tell this button apart from OK.
            this.DialogResult = false;
            this.Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
        //--------------------------------------------------------------------------
        // FINE ROUTINE
        //--------------------------------------------------------------------------
    }
}
