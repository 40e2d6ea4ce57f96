/*
 * Modal dialog for choosing which other storage locations to merge into the current one, bound to
 * DepositoVVM.ListaDepositiAccorpabili. OK keeps the ticked rows; Annulla clears every Selezionato
 * flag so that DepositoVVM.Accorpa finds nothing selected and stops.
 */
using Deposito.Model;
using Deposito.VVModel;
using System.Windows;

namespace Deposito
{
    /// <summary>
    /// Logica di interazione per WPFDepositoAccorpa.xaml
    /// </summary>
    public partial class WPFDepositoAccorpa : Window
    {
        private DepositoVVM model;
        public WPFDepositoAccorpa(DepositoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            // Selections are left as they are, and Accorpa then asks for confirmation before
            // merging.
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            foreach (var x in model.ListaDepositiAccorpabili)
                x.Selezionato = false;

            this.Close();
        }
    }
}
