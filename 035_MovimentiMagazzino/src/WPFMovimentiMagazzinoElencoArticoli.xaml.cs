/*
 * Modal window bound to a shared MovimentiMagazzinoVVM. Every selection change in its combo box
 * reruns the model's RicercaArticoloCliente, and the exit button closes the window.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoElencoArticoli.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoElencoArticoli : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoElencoArticoli()
        {
        }

        public WPFMovimentiMagazzinoElencoArticoli(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }
        /// <summary>
        /// Hides Window.ShowDialog with a void method, so the dialog result returned by the base
        /// call is dropped.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Nothing from the event or the picked item is passed on. RicercaArticoloCliente takes
            // no arguments, so it works only from the model's own state.
            model.RicercaArticoloCliente();
        }
    }
}
