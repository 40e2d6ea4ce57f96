/*
 * Form bound to the shared AziendeVVM. On load it passes its height, asks the model to read the
 * 770 data and focuses txtRitenuta. The exit button closes the page through the model.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeDati770.xaml
    /// </summary>
    public partial class UCAziendeDati770 : UserControl
    {
        private AziendeVVM model = null;

        public UCAziendeDati770()
        {
        }
        public UCAziendeDati770(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // The model reads its data before focus is set, so the box is focused once its bound
            // values are in place.
            model.LeggiDati770();
            this.txtRitenuta.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }
    }
}
