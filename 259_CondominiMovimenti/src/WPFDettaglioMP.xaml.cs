/*
 * Modal dialog that edits one detail row of a movement through the shared view model. It works on
 * MovimentoDettaglioCorrente and adds it to, or removes it from, MovimentoCorrente.ListaDettaglio.
 * The view model opens it for "MG" and "MP" movements.
 */
using System.Linq;
using System.Windows;
using Controlli;
using CondominiMovimenti.Model;
using CondominiMovimenti.VVModel;

namespace CondominiMovimenti
{
    /// <summary>
    /// Interaction logic for WPFDettaglioMP.xaml
    /// </summary>
    public partial class WPFDettaglioMP : Window
    {
        public WPFDettaglioMP()
        {
            this.InitializeComponent();
        }

        CondominiMovimentiVVM model;
        /// <summary>
        /// Binds to the shared view model, so the controls edit the same detail object that the
        /// caller set. MovimentoDettaglioCorrente must be set before this runs. Delete is disabled
        /// for a row whose Id is 0.
        /// </summary>
        public WPFDettaglioMP(CondominiMovimentiVVM model)
        {
            this.InitializeComponent();

            this.model = model;

            this.DataContext = model;

            if (model.MovimentoDettaglioCorrente.Id == 0)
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
            cbCondomino.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // A click with no owner chosen or a zero amount is ignored, and the dialog stays open
            // with no message.
            if (model.MovimentoDettaglioCorrente.IdCondomino == 0 ||
                model.MovimentoDettaglioCorrente.Importo == decimal.Zero)
                return;

            // Adds the row only when it is not already in the list, so a new row is added once and
            // an edited row is not added twice.
            if (model.MovimentoCorrente.ListaDettaglio.IndexOf(model.MovimentoDettaglioCorrente) < 0)
                model.MovimentoCorrente.ListaDettaglio.Add(model.MovimentoDettaglioCorrente);

            // First throws when the condominium's ListaCondomini has no owner with this Id. The
            // owner's unit, stairway and name are copied into the row for display.
            var c = model.CondominioCorrente.ListaCondomini.First(x => x.Id == model.MovimentoDettaglioCorrente.IdCondomino);

            model.MovimentoDettaglioCorrente.Interno = c.Interno;
            model.MovimentoDettaglioCorrente.Scala = c.Scala;
            model.MovimentoDettaglioCorrente.Proprietario = c.AnagraficaProprietario.RagionprineVane;

            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Removes the row only when it is in the list; a row that was never added is simply
            // left out.
            if (model.MovimentoCorrente.ListaDettaglio.IndexOf(model.MovimentoDettaglioCorrente) >= 0)
                model.MovimentoCorrente.ListaDettaglio.Remove(model.MovimentoDettaglioCorrente);

            this.Close();
        }
    }
}
