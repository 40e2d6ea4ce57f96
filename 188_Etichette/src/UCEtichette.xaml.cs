using Controlli;
using Etichette.VVModel;
using LibreriaModelStampe.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;



namespace Etichette
{
    /// <summary>
    /// Interaction logic for UCEtichette.xaml
    /// </summary>
    public partial class UCEtichette : UserControl
    {
        /// <summary>
        /// The view model is shared, so the editing view opened from here works on the same state
        /// as the list.
        /// </summary>
        public UCEtichette(EtichetteVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private EtichetteVVM model = null;

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by bridator name rather than popping a control from the stack.
            InfoGlobali.ChiudiPagina("Etichette");

        }

        private void lstEtichette_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The cast fails if the selected item is not a ModuliStampa; a double-click with
            // nothing selected passes null.
            model.ModificaEtichetta((ModuliStampa)lstEtichette.SelectedItem);

        }

        private void btnNuovoEtichetta_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiEtichetta();
        }
    }
}
