/*
 * Main printer-list screen: the constructor makes the shared StampantiVVM the DataContext, and
 * each handler forwards one user action (close, new, edit, search) to that model or to
 * InfoGlobali. The control keeps no state of its own beyond the model reference.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Stampanti.Model;
using Stampanti.VVModel;
using Controlli;
using Libreria;

namespace Stampanti
{
    /// <summary>
    /// Interaction logic for UCStampanti.xaml
    /// </summary>
    public partial class UCStampanti : UserControl
    {
        private StampantiVVM model = null;
        public UCStampanti(StampantiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Stampanti");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The direct cast throws InvalidCastException if the selected item is not a
            // Model.Stampanti, while an empty selection passes null on to Modifica.
            model.Modifica((Model.Stampanti)this.listView1.SelectedItem);
        }

        private void btnCerca_Click(object sender, RoutedEventArgs e)
        {
            model.CercaStampante();
        }
    }
}
