/*
 * Modal dialog that edits one payment of a movement through the shared view model. It works on
 * MovimentoPagamentoCorrente and adds it to, or removes it from, MovimentoCorrente.ListaPagamenti.
 * AggiornaMovimento later requires these payments to add up to the amount of a "PF" movement.
 */
using System.Linq;
using System.Windows;
using CondominiMovimenti.VVModel;

namespace CondominiMovimenti
{
    /// <summary>
    /// Interaction logic for WPFDettaglioPagamento.xaml
    /// </summary>
    public partial class WPFDettaglioPagamento : Window
    {
        public WPFDettaglioPagamento()
        {
            this.InitializeComponent();
        }

        CondominiMovimentiVVM model;
        /// <summary>
        /// MovimentoPagamentoCorrente must be set before this runs, since it is read at once.
        /// Delete is disabled for a payment whose Id is 0.
        /// </summary>
        public WPFDettaglioPagamento(CondominiMovimentiVVM model)
        {
            this.InitializeComponent();

            this.model = model;

            this.DataContext = model;

            if (model.MovimentoPagamentoCorrente.Id == 0)
                btnCancella.IsEnabled = false;
        }

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbIncassi.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // A click with no collection type or a zero amount is ignored, and the dialog stays
            // open with no message.
            if (model.MovimentoPagamentoCorrente.IdTipoIncasso == 0 ||
                model.MovimentoPagamentoCorrente.Importo == decimal.Zero)
                return;

            // Adds the payment only when it is not already in the list, so an edited payment is
            // not added twice.
            if (model.MovimentoCorrente.ListaPagamenti.IndexOf(model.MovimentoPagamentoCorrente) < 0)
                model.MovimentoCorrente.ListaPagamenti.Add(model.MovimentoPagamentoCorrente);

            // Copies the type's description into the payment for display. First throws when
            // ListaTipiIncasso, which is loaded once by the view model's constructor, has no type
            // with this Id.
            model.MovimentoPagamentoCorrente.TipoIncasso = model.ListaTipiIncasso.First(x => x.Id == model.MovimentoPagamentoCorrente.IdTipoIncasso).Descrizione;

            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Removes the payment only when it is in the list. Removing it changes the sum that
            // AggiornaMovimento checks for "PF" movements.
            if (model.MovimentoCorrente.ListaPagamenti.IndexOf(model.MovimentoPagamentoCorrente) >= 0)
                model.MovimentoCorrente.ListaPagamenti.Remove(model.MovimentoPagamentoCorrente);

            this.Close();
        }
    }
}
