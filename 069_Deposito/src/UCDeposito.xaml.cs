/*
 * List screen for storage locations, bound to DepositoVVM: it closes the page, prints the list,
 * starts a new record, and on double click opens the selected one for editing.
 */
using Deposito.VVModel;
using Libreria;
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Deposito
{
    /// <summary>
    /// Interaction logic for UCDeposito.xaml
    /// </summary>
    public partial class UCDeposito : UserControl
    {
        private DepositoVVM model = null;

        public UCDeposito(DepositoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Deposito");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The report gets ListaDeposito itself, not the filtered ListaDepositiView, so the
            // text filter does not limit what is printed.
            ElsatixRepo rp = new ElsatixRepo(model.ListaDeposito, "Deposito.rdlc");
            rp.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected row is handed over as the object itself; DepositoVVM.Modifica edits
            // that same instance.
            model.Modifica((Model.Deposito)listView1.SelectedItem);
        }
    }
}
