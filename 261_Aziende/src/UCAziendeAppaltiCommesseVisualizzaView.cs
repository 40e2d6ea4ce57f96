/*
 * List view over the shared AziendeVVM: loading it hides the view-model's button panel, reports
 * its height and loads the commesse data, and a double-click on the list opens the commessa page
 * through the view-model.
 */
using Controlli;
using Aziende.VVModel;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;

namespace Aziende
{
    public partial class UCAziendeAppaltiCommesseVisualizza : UserControl, IComponentConnector
    {
        AziendeVVM? model = null;

        public UCAziendeAppaltiCommesseVisualizza()
        {
            InitializeComponent();
        }
        public UCAziendeAppaltiCommesseVisualizza(AziendeVVM model)
            : this()
        {
            this.model = model;
            DataContext = this.model;
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeAppaltiCommesse();
        }
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // The panel stays collapsed after this, since nothing in this class shows it again.
            model.Pannello.Visibility = System.Windows.Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeAppaltiCommesse();
        }
    }
}
