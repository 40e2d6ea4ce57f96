/*
 * Code-behind for the main list control, which hands each button click and list double-click to
 * the DelegheVVM it is given. That same instance is the DataContext, so XAML bindings and handlers
 * act on one shared state. On load it fills the list only when AziendaCorrente is set.
 */
using Deleghe.Model;
using Deleghe.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Deleghe
{
    /// <summary>
    /// Interaction logic for UCDeleghe.xaml
    /// </summary>
    public partial class UCDeleghe : UserControl
    {
        private DelegheVVM model = null;
        public UCDeleghe(DelegheVVM model)
        {
            InitializeComponent();
            this.model = model;

            // Bindings in the XAML resolve against the same instance that the handlers below call.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {

            // Closing goes through Libreria.InfoGlobali.ChiudiPagina under the key "Deleghe", not
            // through the model.
            Libreria.InfoGlobali.ChiudiPagina("Deleghe");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A direct cast: a null selection reaches Modifica as null, and a selected object of
            // another type throws InvalidCastException.
            model.Modifica((Deleghe.Model.Deleghe)listView1.SelectedItem);
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loaded can fire again whenever the control re-enters the visual tree, so every
            // re-entry with AziendaCorrente set reloads the list.
            if (model.AziendaCorrente != null)
                model.CaricaDeleghe();
        }

        private void btnCalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloDeleghe();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaInvio();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoDeleghe();
        }

        private void btnRinumera_Click(object sender, RoutedEventArgs e)
        {
            model.RinumeraDeleghe();
        }
    }
}
