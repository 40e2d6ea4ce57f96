/*
 * Lists resources through the shared RisorseVVM, based on the choice in cboSR. Resources are
 * reloaded when the control loads and when the combo loses focus. Print, features and double-click
 * detail actions are passed to the model.
 */
using Risorse.Model;
using Risorse.VVModel;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Input;

namespace Risorse
{
    public partial class UCRisorseVisualizza : UserControl
    {
        RisorseVVM model = null;
        public UCRisorseVisualizza()
        {
            InitializeComponent();
        }
        public UCRisorseVisualizza(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // With exactly one entry, the combo is locked and preselected because there is nothing
            // to choose. With zero or several entries, focus goes to the combo instead.
            if (model.ListaSR.Count() == 1)
            {
                cboSR.IsEnabled = false;
                cboSR.SelectedItem = model.ListaSR.FirstOrDefault();
            }
            else
            {
                cboSR.Focus();
            }

            // Called after the combo is set up in both branches.
            model.CaricaRisorse();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageRisorseVisualizza();
        }

        private void cboSR_LostFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // The reload runs on losing focus, not on a selection change, so a new pick only loads
            // once focus leaves the combo.
            model.CaricaRisorse();
        }

        private void Stampa_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.StampaRisorse();
        }

        private void btnCaratteristiche_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.RisorseCaratteristiche();
        }
    }
}
