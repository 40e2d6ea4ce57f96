/*
 * Drives the screen that changes the tariff item on payslips through the shared view-model.
 * Leaving the employee combo loads that employee's payslips. Tutto and Niente set the Selezione
 * flag on each loaded payslip, and Esegui applies the change once a position is chosen. Focus then
 * goes back to the combo, so the next employee can be handled in the same loop.
 */
using AutoliquidazioneInail.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace AutoliquidazioneInail
{
    /// <summary>
    /// Interaction logic for ucautoliquidazioneinailcambiovoce.xaml
    /// </summary>
    public partial class UCAutoliquidazioneInailCambioVoce : UserControl
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailCambioVoce()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailCambioVoce(AutoliquidazioneInailVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Chiude questa pagina
        /// </summary>
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Exit goes through InfoPage with the ListaUC stack shared by every screen, instead of
            // a dedicated exit method on the view-model.
            InfoPage.EsciPage(model.ListaUC);
        }

        void cmbDipendente_LostFocus(object sender, RoutedEventArgs e)
        {
            // The payslip list reloads each time the combo loses focus, even when the selected
            // employee has not changed.
            model.CaricaCedoliniCambio();
        }

        void Tutto_Click(object sender, RoutedEventArgs e)
        {
            // Sets the Selezione flag on each payslip currently in ListaCedoliniCambio;
            // Niente_Click below clears them the same way.
            foreach (var element in model.ListaCedoliniCambio)
                element.Selezione = true;
        }

        void Niente_Click(object sender, RoutedEventArgs e)
        {
            foreach (var element in model.ListaCedoliniCambio)
                element.Selezione = false;
        }

        void Esegui_Click(object sender, RoutedEventArgs e)
        {
            // Without a selected target position nothing runs, and focus stays where it was.
            if (model.PosizioneCambioCorrente == null)
                return;
            model.EseguiCambio();
            // Returning focus to the combo means that leaving it again triggers
            // cmbDipendente_LostFocus and reloads the payslips.
            cmbDipendente.Focus();
        }

        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbDipendente.Focus();
        }
    }
}
