/*
 * Code-behind for the register setup screen, which handles two lists: registers and their per-year
 * entries. Each list has new, update and delete buttons plus a double-click that opens the row for
 * editing. Every action is forwarded to the shared AcciseVVM, which also serves as the
 * DataContext.
 */
using Accise.Model;
using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseRegistri.xaml
    /// </summary>
    public partial class UCAcciseRegistri : UserControl
    {
        AcciseVVM model = null;
        public UCAcciseRegistri(){}

        public UCAcciseRegistri(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Registers this screen on the model so the model can reach its controls.
            model.UCAR = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Exit closes the whole page by the "Accise" key rather than stepping back through the
            // screen list.
            Libreria.InfoGlobali.ChiudiPagina("Accise");
        }

        #region LISTA REGISTRIO
        #endregion
        private void btnNuovoRegistro_Click(object sender, RoutedEventArgs e)
        {
            // Creates a new register in the model.
            this.model.NuovoRegistro();
        }

        private void btnAggiornaRegistro_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaRegistro();
        }
     
        private void btnCancellaRegistro_Click(object sender, RoutedEventArgs e)
        {
            // Deletion acts on the model's current register, not on the list selection directly.
            this.model.CancellaRegistro();
        }

        private void lstRegistri_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The "as" cast gives null when the double-click lands with no Acciseregistri
            // selected, and that null is passed on.
            this.model.ModificaRegistro(lstRegistri.SelectedItem as Acciseregistri);
        }

        private void btnNuovoRegistroAnno_Click(object sender, RoutedEventArgs e)
        {
            // The year-based actions work on the per-year list, separately from the registers
            // above.
            this.model.NuovoRegistroAnno();
        }

        private void btnAggiornaRegistroAnno_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaRegistroAnno();
        }

        private void btnCancellaRegistroAnno_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaRegistroAnno();
        }

        private void lstRegistriAnno_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Same null rule as the register list: with no Acciseregistrianno selected, the model
            // gets null.
            this.model.ModificaRegistroAnno(lstRegistriAnno.SelectedItem as Acciseregistrianno);
        }

    }
}
