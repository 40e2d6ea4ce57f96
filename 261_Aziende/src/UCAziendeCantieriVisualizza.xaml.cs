/*
 * Shows the sites list of the shared AziendeVVM. On load it passes its height to the model and
 * asks it to load the site data. A double click on the list opens the page for the chosen entry,
 * and the button closes the page through the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeCantieriVisualizza.xaml
    /// </summary>
    public partial class UCAziendeCantieriVisualizza : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeCantieriVisualizza()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// The model itself is the DataContext, so the list's bindings resolve against AziendeVVM
        /// properties.
        /// </summary>
        public UCAziendeCantieriVisualizza(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAziendeCantieri();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeCantieri();

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }
    }

}
