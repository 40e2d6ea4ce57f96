/*
 * Shows the activities list of the shared AziendeVVM, which is the control's DataContext. On load
 * it gives the model its height, asks it to load the activity data, sets StackPanelBoolProperty to
 * false and hides the model's panel. A double click on the list asks the model to open the
 * matching page.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeAttivitaVisualizza.xaml
    /// </summary>
    public partial class UCAziendeAttivitaVisualizza : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeAttivitaVisualizza()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Only this constructor sets the model, and the handlers below call into it.
        /// </summary>
        public UCAziendeAttivitaVisualizza(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeAttivita();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeAttivita();
            model.StackPanelBoolProperty = false;
            model.Pannello.Visibility = Visibility.Hidden;

        }
    }

}
