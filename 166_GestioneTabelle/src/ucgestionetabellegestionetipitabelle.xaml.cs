/*
 * Works like the Tabelle editor, but for Tipitabelle. Bound to the shared view model, it focuses
 * txtId on load and forwards update, delete and exit, confirming before deletion.
 */
using GestioneTabelle.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace GestioneTabelle
{
    /// <summary>
    /// Logica di interazione per ucgestionetabellegestionetipitabelle.xaml
    /// </summary>
    public partial class UCGestioneTabelleGestioneTipitabelle : UserControl
    {
        readonly GestioneTabelleVVM model = null;

        public UCGestioneTabelleGestioneTipitabelle(GestioneTabelleVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set in Loaded because the control must be in the visual tree before it can
            // take keyboard focus.
            txtId.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaTipitabelle();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // With No as the default button, only an explicit Yes reaches CancellaTipitabelle.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            model.CancellaTipitabelle();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneTipitabelle();
        }
    }
}
