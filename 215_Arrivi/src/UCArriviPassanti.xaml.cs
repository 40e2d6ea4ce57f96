/*
 * Binds the walk-in (passanti) screen to ArriviVVM, forwards confirmation to
 * ConfermaEntrataPassante and handles exit.
 */
using System.Windows;
using System.Windows.Controls;
using Arrivi.VVModel;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per UCArriviPassanti.xaml
    /// </summary>
    public partial class UCArriviPassanti : UserControl
    {
        ArriviVVM model = null;

        public UCArriviPassanti()
        {
        }

        public UCArriviPassanti(ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// When the page was opened from outside (swesterno), the whole "Arrivi" page is closed;
        /// otherwise it returns to the previous control in ListaUC.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            if (model.swesterno)
                InfoGlobali.ChiudiPagina("Arrivi");
            else
                InfoPage.EsciPage(model.ListaUC);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaEntrataPassante();
        }
    }
}
