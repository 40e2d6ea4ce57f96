/*
 * Code-behind for the maintenance screen. Each list and toolbar event is handed to one method of
 * the shared HACCPVVM passed to the constructor, and the handlers hold no logic of their own. The
 * constructor binds the control and its two search sub-controls to that model, then stores itself
 * in model.UCHMA so the model holds a reference back to this view. Closing goes through
 * InfoGlobali.ChiudiPagina with the "HACCP" key.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using HACCP.Model;

namespace HACCP
{
    /// <summary>
    /// Logica di interazione per UCHACCPManutenzioni.xaml
    /// </summary>
    public partial class UCHACCPManutenzioni : UserControl
    {
        HACCP.VVModel.HACCPVVM model = null;
        public UCHACCPManutenzioni()
        {
        }

        public UCHACCPManutenzioni(HACCP.VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Each search control gets bridator own sub-model from the shared view model.
            // AggiornaDataContext is called right after each assignment so it sees the new
            // context.
            CraScadenzaFiltro.DataContext = model.CraScadenzaFiltro;
            CraScadenzaFiltro.AggiornaDataContext();
            CraManutenzione.DataContext = model.CraManutenzione;
            CraManutenzione.AggiornaDataContext();
            // CraManutenzione starts disabled, and nothing in this file turns it back on.
            CraManutenzione.IsEnabled = false;
            // This is done only after both sub-controls are bound, so the model receives a fully
            // set-up view.
            model.UCHMA = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The icon is set on Loaded rather than in the constructor. Varie.CaricaImmagine
            // resolves it from the name "Pictures.ico".
            bmpDoc.Source = Varie.CaricaImmagine("Pictures.ico");
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        #region Gestione Manutenzioni

        private void LeggiManutenzioni(object sender, RoutedEventArgs e)
        {
            // The handler takes no argument from the event; the model loads the list from its own
            // current state.
            model.CaricaManutenzioni();
        }

        private void SceltaManutenzione(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is cast directly. With no selection the model receives null, and an
            // item of any other type throws InvalidCastException.
            model.ModificaManutenzione((Articolimanutenzioni)lstManutenzioni.SelectedItem);
        }

        #endregion

        #region Bottiera

        private void btnNuovaManutenzione_Click(object sender, RoutedEventArgs e)
        {
            // Starts a new maintenance entry, while the update and delete buttons below act on the
            // entry the model currently holds.
            model.NuovaManutenzioneArticolo();
        }

        private void btnAddTipoIntervento(object sender, RoutedEventArgs e)
        {
            model.AggiungiIntervento();
        }

        private void btnCancellaTipoIntervento(object sender, RoutedEventArgs e)
        {
            model.CancellaTipoIntervento();
        }

        private void btnAggiornaManutenzione_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaManutenzioneArticolo();
        }

        private void btnCancellaManutenzione_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaManutenzioneArticolo();
        }

        private void btnDocumenti_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoAllegatiManutenzione();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.StampaManutenzioneArticoli();
        }
        #endregion
    }
}
