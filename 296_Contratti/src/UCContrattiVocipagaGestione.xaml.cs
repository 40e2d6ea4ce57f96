/*
 * Code-behind for the detail control of one pay item, bound to the same ContrattiVVM as the list
 * control. On load it passes its height to the model and loads the lookup tables the form needs.
 * Paired plus/minus buttons add or remove calculation rows, and each call picks its group with the
 * code "D" or "M". Choosing a section reloads the rows of the accounting sheet. Choosing one of
 * those rows writes its id into the current pay item. Other buttons add or edit sheet rows and
 * leave the page.
 */
using LibreriaWS.WSGruppi;
using System.Windows;
using System.Windows.Controls;
using Contratti.VVModel;
using Libreria;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiVocipagaGestione.xaml
    /// </summary>
    public partial class UCContrattiVocipagaGestione : UserControl
    {
        private ContrattiVVM model = null;
        public UCContrattiVocipagaGestione()
        {
        }

        public UCContrattiVocipagaGestione(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CaricaTabelleVocipaga();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageVocipagaGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiVocipaga();
        }

        private void buttonpiuD_Click(object sender, RoutedEventArgs e)
        {
            // The "D" and "M" groups share one model method each for adding and removing, and the
            // letter is the only thing that selects the group.
            model.AggiungiVocipagaCalcoli("D");
        }

        private void buttonmenoD_Click(object sender, RoutedEventArgs e)
        {
            model.EliminaVocipagaCalcoli("D");
        }

        private void buttonpiuM_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiVocipagaCalcoli("M");
        }

        private void buttonmenoM_Click(object sender, RoutedEventArgs e)
        {
            model.EliminaVocipagaCalcoli("M");
        }

        /// <summary>
        /// Changing the section refreshes the rows offered by cbRigheProspetto, which drives
        /// ComboBox_SelectionChanged below.
        /// </summary>
        private void Sezione_SelectedItemChanged(object sender, SelectionChangedEventArgs e)
        {
            model.LeggiRigheProspetto();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Nothing changes when the selection is cleared, so the current item keeps its
            // previous row.
            if (cbRigheProspetto.SelectedItem != null)
            {
                GestioneTabelle.Tabelle t = cbRigheProspetto.SelectedItem as GestioneTabelle.Tabelle;
                // An id that is null or zero clears the link to the sheet row, and any other id is
                // stored narrowed to short, so an id of 12 is stored as 12.
                if (t.Id.IsNullOrZero()) model.VocepagaCorrente.ProspettoContabileRigo = null;
                else model.VocepagaCorrente.ProspettoContabileRigo = (short)t.Id;
            }
        }

        private void btnAddRigo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiRigaProspetto();
        }

        private void btnModRigo_Click(object sender, RoutedEventArgs e)
        {
            model.ModificaRigaProspetto();
        }


    }
}
