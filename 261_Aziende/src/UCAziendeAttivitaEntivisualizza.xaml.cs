/*
 * Code-behind for a list of the institution entries held by the shared AziendeVVM model. On load
 * it collapses the model's panel, reports its height and asks the model to load the entries; a
 * double-click on the list calls VediPageAziendeAE.
 */
using Aziende.VVModel;
using System.Windows;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivitaEntiVisualizza.xaml
    /// </summary>
    public partial class UCAziendeAttivitaEntiVisualizza : System.Windows.Controls.UserControl
    {
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivitaEntiVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeAttivitaEntiVisualizza(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            this.model.VediPageAziendeAE();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            // The data loads after the panel is collapsed and the height is set.
            model.CaricaDatiAziendeAttivitaEnti();
        }
    }
}
