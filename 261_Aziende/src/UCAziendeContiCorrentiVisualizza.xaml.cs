/*
 * Shows the CC list of the shared AziendeVVM. On load it passes its height to the model and asks
 * it to load the CC data. A double click asks the model to open the page for the chosen entry, and
 * the button closes the page through the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeContiCorrentiVisualizza.xaml
    /// </summary>
    public partial class UCAziendeContiCorrentiVisualizza : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeContiCorrentiVisualizza()
        {
            this.InitializeComponent();
        }

        public UCAziendeContiCorrentiVisualizza(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // The data is loaded on each Loaded event, so every time the control enters the tree
            // the list is refreshed from the model.
            model.CaricaDatiAziendeCC();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeCC();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }
    }
}
