/*
 * Edits the current vehicle entry held by the shared view model. The constructor loads the income
 * years, and the window focuses the model box once loaded. Saving requires both the model and the
 * plate. Deleting asks for confirmation, and either action closes the window.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using RapportiLavoro.VVModel;
using Libreria;
using RapportiLavoro.Model;
namespace RapportiLavoro
{
    public partial class WPFDatiAggiuntiviVeicoli : Window
    {
        RapportiLavoroVVM model;
        public WPFDatiAggiuntiviVeicoli(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            model.CaricaAnniRedditi();
        }

        private void btnAggiornaDatiAggiuntivi_Click(object sender, RoutedEventArgs e)
        {
            // Both fields must be non-empty, otherwise the message is shown and the window stays
            // open without saving.
            if (string.IsNullOrEmpty(model.VeicoloCorrente.Modello)
                || string.IsNullOrEmpty(model.VeicoloCorrente.Targa))
            { MessageBox.Show("Dati mancanti!"); return; }
            model.AggiornaDatiAggiuntiviVeicolo();
            this.Close();
        }

        private void btnCancellaDatiAggiuntivi_Click(object sender, RoutedEventArgs e)
        {
            // Yes is the default button, so pressing Enter confirms the deletion.
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            model.CancellaDatiAggiuntiviVeicolo();
            this.Close();
        }

        private void btnEsciDatiAggiuntivi_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtModello.Focus();
        }
    }
}
