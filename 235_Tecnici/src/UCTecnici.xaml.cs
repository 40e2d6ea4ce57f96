/*
 * Code-behind for the technicians list. Its DataContext is the shared TecniciVVM passed in, and
 * each button or double-click hands straight off to a single view-model method, so all list and
 * editing logic lives in the view-model.
 */
using Controlli;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Tecnici.DataAccess;
using Tecnici.Model;
using Tecnici.VVModel;

namespace Tecnici
{
    /// <summary>
    /// Logica di interazione per UCTecnici.xaml
    /// </summary>
    public partial class UCTecnici : UserControl
    {
        TecniciVVM model = null;
        public UCTecnici(TecniciVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the host page registered under the name "Tecnici" through the library's
            // global helper.
            Libreria.InfoGlobali.ChiudiPagina("Tecnici");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDestipo();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // This is a hard cast: with no selection it passes null to Modifica, and an item of
            // another type throws InvalidCastException.
            model.Modifica((Tecnici.Model.Tecnici)listView1.SelectedItem);
        }

        private void btnEsporta_Click(object sender, RoutedEventArgs e)
        {
            model.Esportazione();
        }


        private void btnCategorie_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneCategorie();
        }
    }
}
