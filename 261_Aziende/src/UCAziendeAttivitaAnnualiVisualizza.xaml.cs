/*
 * Code-behind for a list of the yearly records held by the shared AziendeVVM model. On load it
 * hides the model's panel, reports its height and asks the model to load the records; a
 * double-click on the list calls VediPageAziendeAA.
 */
using Aziende.VVModel;
using System.Windows;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivitaAnnualiVisualizza.xaml
    /// </summary>
    public partial class UCAziendeAttivitaAnnualiVisualizza : System.Windows.Controls.UserControl
    {
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivitaAnnualiVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeAttivitaAnnualiVisualizza(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            this.model.VediPageAziendeAA();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            // The data loads after the panel is hidden and the height is set.
            model.CaricaDatiAziendeAttivitaAnnuali();
        }
    }
}
