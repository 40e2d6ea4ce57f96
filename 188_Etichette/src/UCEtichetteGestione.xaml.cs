/*
 * Edit view that works on the same EtichetteVVM as the list view. It registers itself on the
 * model, and each event handler only forwards to a model method: exit, the two combo selection
 * changes, and row double-click.
 */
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
    /// Interaction logic for UCEtichetteGestione.xaml
    /// </summary>
    public partial class UCEtichetteGestione : UserControl
    {
         
        private EtichetteVVM model = null;

        /// <summary>
        /// Leaves model null and does not build the XAML content.
        /// </summary>
        public UCEtichetteGestione()
        {

        }

        public UCEtichetteGestione(EtichetteVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            // Lets the shared view-model reach this instance through UCE.
            model.UCE = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtNomeEtichetta.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.ImpostaListaTipo();
        }

        private void cmbTipoRigo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.ImpostaTipoRigo();
        }

        private void lstRighi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-clicking with no row selected passes null, because casting a null
            // SelectedItem succeeds.
            model.ModificaRigo((ModuliStampaDettaglio)lstRighi.SelectedItem);
        }
    }
}
