/*
 * A screen for item and equipment expiries and their maintenance records, where every button or
 * list event is passed to the shared HACCPVVM model, which does the work. The control only wires
 * events, sets data contexts and registers itself on the model through UCHSA, so the model can
 * reach the control. On load, the update and delete buttons, the new-maintenance button and
 * CraScadenza start disabled, and this control never re-enables them itself. The exit button
 * closes the page registered as "HACCP".
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;

using Microsoft.EntityFrameworkCore;

using static Libreria.InfoGlobali;
using static Libreria.Varie;

using Controlli;
using Main;
using LibreriaMagazzino;
using Frames = Controlli.Frame;
using Label = Controlli.Label;
using ListBox = Controlli.ListBox;
using Button = Controlli.Button;
using CheckBox = Controlli.CheckBox;
using Image = System.Windows.Controls.Image;
using TextBox = Controlli.TextBox;




namespace HACCP
{
    /// <summary>
    /// Logica di interazione per UCHACCPScadenzeAttrezzature.xaml
    /// </summary>
    public partial class UCHACCPScadenzeAttrezzature : UserControl
    {
        private VVModel.HACCPVVM model = null;

        /// <summary>
        /// Builds no visual tree and leaves model null; only the constructor that takes a model
        /// makes the control usable.
        /// </summary>
        public UCHACCPScadenzeAttrezzature()
        {
        }

        public UCHACCPScadenzeAttrezzature(VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            // XAML bindings resolve against the model, so the model's state drives the screen.
            this.DataContext = this.model;
            // The filter lookup gets bridator own data context, the model's CraScadenzaFiltro, instead
            // of inheriting the whole model, and is told to refresh after the assignment.
            CraScadenzaFiltro.DataContext = model.CraScadenzaFiltro;
            CraScadenzaFiltro.AggiornaDataContext();
            // Runs last, so the model receives a control whose components and data contexts are
            // already set.
            model.UCHSA = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Sets the image from the "Pictures.ico" resource each time the control loads.
            bmpDoc.Source = Varie.CaricaImmagine("Pictures.ico");
            // These controls are switched off on every load, including a reload, whatever state
            // they had before.
            btnAggiornaScadenza.IsEnabled = false;
            btnCancellaScadenza.IsEnabled = false;
            btnNuovoManutenzione.IsEnabled = false;
            btnAggiornaManutenzione.IsEnabled = false;
            btnCancellaManutenzione.IsEnabled = false;
            CraScadenza.IsEnabled = false;

        }

        #region BARRA OPERATIVA

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes by the "HACCP" key, the same key the other HACCP screens use, not by a
            // reference to this control.
            Libreria.InfoGlobali.ChiudiPagina("HACCP");
        }


        #endregion

        #region SCADENZE ARTICOLI E MACCHINARI

        private void LeggiScadenzeArticoli(object sender, RoutedEventArgs e)
        {
            model.LeggiScadenzeArticoli();
        }

        private void btnNuovaScadenza_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaScadenzaArticoli();
        }

        private void btnAddTipoIntervento(object sender, RoutedEventArgs e)
        {
            model.AggiungiIntervento();
        }

        private void btnCancellaTipoIntervento(object sender, RoutedEventArgs e)
        {
            model.CancellaTipoIntervento();
        }

        private void btnAggiornaScadenza_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaScadenzaArticolo();
        }

        private void SceltaArticoloScadenza(object sender, MouseButtonEventArgs e)
        {
            // A direct cast: with no selection it passes null, and an item of another type throws
            // InvalidCastException.
            model.RichiamoScadenzaArticoli((HACCP.Model.Articoliscadenze)lstScadenze.SelectedItem);
        }

        private void btnCancellaScadenza_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaScadenzaArticolo();
        }

        private void btnScadenzeMultiple_Click(object sender, RoutedEventArgs e)
        {
            // Works on the model's current state and takes nothing from the event arguments.
            model.ScadenzeMuplitle();
        }

        #endregion

        #region MANUTENZIONI

        private void btnNuovaManutenzione_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaManutenzione();

        }

        private void btnAggiornaManutenzione_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaManutenzione();

        }

        private void btnCancellaManutenzione_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaManutenzione();

        }

        private void btnDocumenti_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoAllegatiManutenzione();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.StampaScadenzeArticoli();
        }

        #endregion
    }
}
