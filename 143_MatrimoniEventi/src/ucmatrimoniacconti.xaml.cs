/*
 * Code-behind for the list of deposits and bills. It binds the shared view model as data context
 * and forwards the new-deposit, new-bill and double-click actions to view-model operations.
 */
using Libreria;
using MatrimoniEventi.Model;
using MatrimoniEventi.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for UCMatrimoniAcconti.xaml
    /// </summary>
    public partial class UCMatrimoniAcconti : UserControl
    {
        MatrimoniEventiVVM model;
        public UCMatrimoniAcconti(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoAcconto();  
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            MatrimoniAcconti riga = listView1.SelectedItem as MatrimoniAcconti;
            if (riga != null)
            {
                // Rows flagged as deposits open the deposit editor, and any other row is edited as
                // a bill.
                if (riga.swAcconto)
                    model.ModificaAcconto(riga);
                else
                {
                    model.ModificaConto(riga);
                }
            }

        }

        private void btnConto_Click(object sender, RoutedEventArgs e)
        {
            // Confirmation is asked only when nothing remains to settle yet the deposit and charge
            // totals differ. For example, DaSaldare 0, acconti 500 and addebiti 400 prompts, while
            // equal totals skip the prompt.
            if (model.DaSaldare <= 0 && model.TotaleAcconti!=model.TotaleAddebiti)
            {
                MessageBoxResult mex = MessageBox.Show("Attenzione gli addebiti risultano tutti saldati, confermi l'emissione di un nuovo conto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);

                if (mex == MessageBoxResult.No)
                    return;
            }
            model.NuovoConto();

        }
    }
}
