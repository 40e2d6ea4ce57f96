/*
 * Stock list view built like the under-stock view. Focus starts on the year field. A double-click
 * or Enter on a row hands that row to InputStock, and exit returns through EsciPageStock.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Giacenze.VVModel;

namespace Giacenze
{
    /// <summary>
    /// Interaction logic for UCGiacenzeStock.xaml
    /// </summary>
    public partial class UCGiacenzeStock : UserControl
    {
        public UCGiacenzeStock()
        {
        }

        GiacenzeVVM model = null;
        public UCGiacenzeStock(GiacenzeVVM model)
        {  
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();   
        }
        
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageStock();
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoli.SelectedItem == null) return;
            // The row is cast with as, so any item that is not a ListaStock reaches InputStock as
            // null.
            model.InputStock(lstArticoli.SelectedItem as Model.ListaStock);
        }

        private void lstArticoli_KeyDown(object sender, KeyEventArgs e)
        {
            // Only Enter acts, using the same guard and call as a double-click. Other keys keep
            // the list's normal handling, since e.Handled is not set.
            if (e.Key == Key.Enter)
            {
                if (lstArticoli.SelectedItem == null) return;
                model.InputStock(lstArticoli.SelectedItem as Model.ListaStock);
            }

        }


    }//partial class
}
