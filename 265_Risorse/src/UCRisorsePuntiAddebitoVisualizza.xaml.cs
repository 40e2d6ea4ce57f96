/*
 * Shows charge points from the shared RisorseVVM and passes user actions to it. Loading the
 * control fills the list, a double-click opens the detail view and the types button opens type
 * management. Apart from the model reference, the control keeps no state.
 */
using Risorse.Model;
using Risorse.VVModel;
using System.Windows.Controls;
using System.Windows.Input;

namespace Risorse
{
    public partial class UCRisorsePuntiAddebitoVisualizza : UserControl
    {
        RisorseVVM model = null;
        public UCRisorsePuntiAddebitoVisualizza()
        {
            InitializeComponent();
        }
        public UCRisorsePuntiAddebitoVisualizza(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageRisorsePuntoAddebitoVisualizza();
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Runs on every Loaded event, so the list is reloaded each time the control returns to
            // the visual tree.
            model.CaricaListaPuntiAddebito();
        }

        private void btnTipi_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.GestioneTipiPuntiAddebito();
        }
    }
}
