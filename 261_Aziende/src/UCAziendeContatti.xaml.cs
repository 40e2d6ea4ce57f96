/*
 * Contacts view bound to the shared AziendeVVM, with its personal-data sub-control bound directly
 * to AziendaCorrente.Anagrafica. On load it passes its height to the model, and its button closes
 * the page.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeContatti.xaml
    /// </summary>
    public partial class UCAziendeContatti : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeContatti()
        {
            this.InitializeComponent();
        }

        public UCAziendeContatti(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // No DataContextChanged handler is attached, so the Anagrafica object is read once
            // here. A later replacement of it in the model is not picked up.
            this.UCAnagrafica.DataContext = this.model.AziendaCorrente.Anagrafica;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }
    }
}
