/*
 * Code-behind for the stamp acquisition screen, which registers itself on the shared model and
 * passes the start and exit clicks through.
 */
using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseContrassegniAcquisizione.xaml
    /// </summary>
    public partial class UCAcciseContrassegniAcquisizione : UserControl
    {
        AcciseVVM model = null;
        public UCAcciseContrassegniAcquisizione(){}

        public UCAcciseContrassegniAcquisizione(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Makes this instance the one the model refers to as bridator acquisition screen.
            model.UCACA = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Exit gives the model's ListaUC screen list to InfoPage.EsciPage instead of closing
            // the whole page by key.
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnAcquisizione_Click(object sender, RoutedEventArgs e)
        {
            // Starts the acquisition inside the model.
            this.model.ContrassegniInizioAcquisizione();
        }
    }
}
