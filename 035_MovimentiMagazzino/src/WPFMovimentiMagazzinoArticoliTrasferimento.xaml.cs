/*
 * Modal window that forwards events to a shared MovimentiMagazzinoVVM, which is also its
 * DataContext, so the XAML bindings show the model's data. A double click on a list row hands the
 * selected item to QuantitaDaTrasferire. The two confirm buttons call EvasioneTrasferimento with
 * "T" or "P" and then close the window.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoArticoliTrasferimento.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliTrasferimento : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoArticoliTrasferimento()
        {
        }

        public WPFMovimentiMagazzinoArticoliTrasferimento(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }
        /// <summary>
        /// Hides Window.ShowDialog with a void method, so the dialog result returned by the base
        /// call is discarded.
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

        private void btnTotale_Click(object sender, RoutedEventArgs e)
        {
            model.EvasioneTrasferimento("T");
            this.Close();
        }

        private void btnParziale_Click(object sender, RoutedEventArgs e)
        {
            model.EvasioneTrasferimento("P");
            this.Close();
        }

        private void lstMovimentiArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is passed as an untyped object and can be null if nothing is selected.
            model.QuantitaDaTrasferire(lstMovimentiArticoli.SelectedItem);
        }
    }
}
