/*
 * Forwards the control's button clicks to the shared view model, which is also the DataContext for
 * every XAML binding, and moves focus to the bank combo box when the control loads.
 */
using ContabilizzazioneDistinte.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace ContabilizzazioneDistinte
{
    /// <summary>
    /// Interaction logic for UCContabilizzazioneDistinte.xaml
    /// </summary>
    public partial class UCContabilizzazioneDistinte : UserControl
    {
        private ContabilizzazioneDistinteVVM model = null;

        public UCContabilizzazioneDistinte(ContabilizzazioneDistinteVVM model)
        {
            InitializeComponent();
            this.model = model;
            // All bindings in the XAML, including ListaIban, BancaPresentazioneFiltro and ListaDistinte,
            // resolve against this view model.
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page registered under this name through InfoGlobali.
            InfoGlobali.ChiudiPagina("ContabilizzazioneDistinte");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbBanca.Focus();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            // Replaces the view model's slip and due-date lists with fresh reads from the
            // database.
            model.LeggiDistinte();
        }

        private void btnCO_Click(object sender, RoutedEventArgs e)
        {
            System.Windows.Controls.Button bt = sender as System.Windows.Controls.Button;
            if (bt != null)
            {
                // The slip id travels in the button's Tag, and the click is ignored unless Tag
                // holds an int; a null Tag or a string such as "12" does nothing.
                int? idDistinta = bt.Tag as int?;
                if (idDistinta != null)
                    model.ContabilizzaDistinta(idDistinta.Value);
            }
        }



        private void btnCA_Click(object sender, RoutedEventArgs e)
        {
            System.Windows.Controls.Button bt = sender as System.Windows.Controls.Button;
            if (bt != null)
            {
                // Same Tag rule as the posting button: only an int id reaches the view model.
                int? idDistinta = bt.Tag as int?;
                if (idDistinta != null)
                    model.CancellaContabilizzaDistinta(idDistinta.Value);
            }
        }
    }
}
