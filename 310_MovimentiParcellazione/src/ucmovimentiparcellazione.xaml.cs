/*
 * Hosts the movements list for a page: the view model passed to the constructor becomes the
 * DataContext, and choosing a row loads that movement and opens it in a modal WPFMovimento that
 * shares the same view model.
 */
using System.Windows;
using System.Windows.Controls;
using MovimentiParcellazione.VVModel;
using Libreria;
using Controlli.Command;
using Microsoft.Win32;
using System.Windows.Controls.Primitives;
using MovimentiParcellazione.Model;
using GestioneAnagrafica.DataAccess;

namespace MovimentiParcellazione
{
    /// <summary>
    /// Interaction logic for UCMovimentiParcellazione.xaml
    /// </summary>
    public partial class UCMovimentiParcellazione : UserControl
    {
       MovimentiParcellazioneVVM model = null;
        /// <summary>
        /// Leaves model null, while the selection handler uses model, so the handler needs the
        /// other constructor.
        /// </summary>
        public UCMovimentiParcellazione()
        {
            InitializeComponent();
        }

        public UCMovimentiParcellazione(MovimentiParcellazioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("MovimentiParcellazione");
        }

        private void lstmovimenti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A cleared selection also raises this event, and that case is ignored.
            if (lstmovimenti.SelectedItem == null) return;
            InfoMovimento info = lstmovimenti.SelectedItem as InfoMovimento;
            model.CaricaMovimento(info);
            WPFMovimento wPFMovimento = new WPFMovimento(model);
            wPFMovimento.ShowDialog();
        }
    }
}
