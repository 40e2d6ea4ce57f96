/*
 * Shows the CS list of the shared AziendeVVM. On load it passes its height to the model and asks
 * it to load the CS data. A double click on the list asks the model to open the page for the
 * chosen entry, and the button closes the page through the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeCarichprineVaniVisualizza.xaml
    /// </summary>
    public partial class UCAziendeCarichprineVaniVisualizza : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeCarichprineVaniVisualizza()
        {
            this.InitializeComponent();
        }

        public UCAziendeCarichprineVaniVisualizza(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Opening the detail page is left to the model, which decides what the selection
            // refers to.
            model.VediPageAziendeCS();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeCS();

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }
    }
}
