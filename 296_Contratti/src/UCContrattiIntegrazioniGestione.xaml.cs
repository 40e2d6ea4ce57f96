/*
 * Code-behind for editing integration profiles, working on the ContrattiVVM given as its
 * DataContext. The new button adds a profile through the model and moves focus to the profile-type
 * combo. Choosing a row in the second list passes it to the model for editing, and the update and
 * delete buttons forward to the model. The chosen profile type decides whether the month box can
 * be edited.
 */
using Contratti.VVModel;
using System.Windows;
using System.Windows.Controls;
using static Libreria.InfoGlobali;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiIntegrazioniGestione.xaml
    /// </summary>
    public partial class UCContrattiIntegrazioniGestione : UserControl
    {
        ContrattiVVM model = null;
        public UCContrattiIntegrazioniGestione()
        {
        }

        public UCContrattiIntegrazioniGestione(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageProfiliIntegrazioniGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiProfiliIntegrazioni();
            cmbTipoProfilo.Focus();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // With no type selected, the month field keeps bridator current state.
            if (model.SelezioneCorrente == null) return;
            // Only types "A" and "M" use a month: picking "A" enables the box, and any other type,
            // such as "X", disables it. The test is case-sensitive.
            if (model.SelezioneCorrente.Tipo == "A" || model.SelezioneCorrente.Tipo == "M") txtMese.IsEnabled = true;  else txtMese.IsEnabled = false;
        }

        private void listView2_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // This runs on every selection change, including one that clears the selection, in
            // which case null reaches the model.
            model.ModificaProfiliIntegrazioni((Contratti.Model.Integrazioniprofili)listView2.SelectedItem);
        }

        private void btnAggiornaIntegrazione_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaIntegrazioni();
        }

        private void btnCancellaIntegrazione_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaIntegrazioni();
        }
    }
}
