/*
 * Shows the DA list of the shared AziendeVVM. On load it passes its height to the model and asks
 * it to load the DA data. A double click asks the model to open the page for the chosen entry, and
 * the button closes the page through the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeDatiAnnualiVisualizza.xaml
    /// </summary>
    public partial class UCAziendeDatiAnnualiVisualizza : UserControl
    {
        AziendeVVM model = null;

        public UCAziendeDatiAnnualiVisualizza()
        {
            this.InitializeComponent();
        }
        public UCAziendeDatiAnnualiVisualizza(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeDA();
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // The list is reloaded on each Loaded event, so changes made in the edit page show
            // when the control returns.
            model.CaricaDatiAziendeDA();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }

    }

}
