/*
 * Code-behind for a list of the contract entries held by the shared AziendeVVM model. On load it
 * collapses the model's panel, reports its height and asks the model to load the entries; a
 * double-click on the list calls VediPageAziendeAC.
 */
using Aziende.VVModel;
using System.Windows;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivitaContrattiVisualizza.xaml
    /// </summary>
    public partial class UCAziendeAttivitaContrattiVisualizza : System.Windows.Controls.UserControl
    {
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivitaContrattiVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeAttivitaContrattiVisualizza(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            this.model.VediPageAziendeAC();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            // The data loads only after the panel is collapsed and the height is set.
            model.CaricaDatiAziendeAttivitaContratti();
        }
    }
}
