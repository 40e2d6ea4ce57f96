/*
 * Editing control bound to the shared view model. It focuses txtCodice on load and forwards
 * update, delete and exit to the view model's Tabelle operations, asking for confirmation before
 * deleting.
 */
using GestioneTabelle.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace GestioneTabelle
{
    /// <summary>
    /// Logica di interazione per ucgestionetabellegestionetabelle.xaml
    /// </summary>
    public partial class UCGestioneTabelleGestioneTabelle : UserControl
    {
        readonly GestioneTabelleVVM model = null;

        public UCGestioneTabelleGestioneTabelle(GestioneTabelleVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // txtCodice gets focus in Loaded, once the control is in the visual tree and can take
            // keyboard focus.
            txtCodice.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaTabelle();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // No is the default button, so only an explicit Yes reaches CancellaTabelle.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            model.CancellaTabelle();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneTabelle();
        }
    }
}
