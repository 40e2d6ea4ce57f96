/*
 * Hosts the print-option controls for LibroScaricoVVM. The model-taking constructor binds the
 * control to that view-model, and the print buttons delegate to its Stampa and StampaColazioni
 * methods. The print-type combo box switches which option checkboxes are enabled, and the exit
 * button closes the page through the global helper.
 */
using Controlli;
using LibroScarico.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace LibroScarico
{
    /// <summary>
    /// Interaction logic for UCLibroScarico.xaml
    /// </summary>
    public partial class UCLibroScarico : System.Windows.Controls.UserControl
    {
        LibroScaricoVVM model = null;

        public UCLibroScarico()
        {
            InitializeComponent();           

        }
        /// <summary>
        /// DataContext and the field hold the same instance, so values bound in the XAML are the
        /// ones the print methods read.
        /// </summary>
        public UCLibroScarico(LibroScaricoVVM model)
        {
            InitializeComponent();            
            this.model = model;
            DataContext = model;

            // The TUI grouping option is collapsed in the XAML and made visible only for this
            // licence value; bridator enabled state is still set by the print-type switch.
            if (InfoGlobali.LicenzaUso == "463")
                cbRaggruppaTUI.Visibility = Visibility.Visible;
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Closes the page by the key "LibroScarico" rather than through a reference to this
            // control.
            InfoGlobali.ChiudiPagina("LibroScarico");
        }

        private void btnStampa_Click(object sender, System.Windows.RoutedEventArgs e)
        {            
            model.Stampa();
        }

        private void ComboBox_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // SelectedItem is null when nothing is selected; returning early keeps the current
            // enabled states.
            if (cbTipoStampa.SelectedItem == null)
                return;
            // The selected table entry's Codice picks one of three layouts; any other code changes
            // no checkbox.
            switch ((cbTipoStampa.SelectedItem as GestioneTabelle.Tabelle).Codice)
            {
                // For "G", group-oriented options are enabled, while individual detail and
                // individual notes are disabled.
                case "G":
                    cbUnificaNonEffettivi.IsEnabled = true;
                    cbSeparaGruppi.IsEnabled = true;
                    cbDettaglioIndividuali.IsEnabled = false;
                    cbRaggruppaAgenzie.IsEnabled = true;
                    cbRaggruppaTUI.IsEnabled = true;
                    
                    cbEvidenziaArrivi.IsEnabled = true;
                    cbColonneMinori.IsEnabled = true;
                    cbNoteIndividuali.IsEnabled = false;
                    cbNoteCompleanni.IsEnabled = true;
                    break;
                // For "S", this is roughly the opposite of "G": individual detail and notes are
                // enabled, while group separation, arrivals highlighting, minor columns and
                // birthday notes are disabled.
                case "S":
                    cbUnificaNonEffettivi.IsEnabled = true;
                    cbSeparaGruppi.IsEnabled = false;
                    cbDettaglioIndividuali.IsEnabled = true;
                    cbRaggruppaAgenzie.IsEnabled = true;
                    cbRaggruppaTUI.IsEnabled = true;

                    cbEvidenziaArrivi.IsEnabled = false;
                    cbColonneMinori.IsEnabled = false;
                    cbNoteIndividuali.IsEnabled = true;
                    cbNoteCompleanni.IsEnabled = false;
                    break;
                // For "M", all nine options are disabled.
                case "M":
                    cbUnificaNonEffettivi.IsEnabled = false;
                    cbSeparaGruppi.IsEnabled = false;
                    cbDettaglioIndividuali.IsEnabled = false;
                    cbRaggruppaAgenzie.IsEnabled = false;
                    cbRaggruppaTUI.IsEnabled = false;

                    cbEvidenziaArrivi.IsEnabled = false;
                    cbColonneMinori.IsEnabled = false;
                    cbNoteIndividuali.IsEnabled = false;
                    cbNoteCompleanni.IsEnabled = false;
                    break;
            }
            
        }

        private void btnColazioni_Click(object sender, RoutedEventArgs e)
        {
            // Prints the breakfast report using the same bound model state as the main print.
            model.StampaColazioni();
        }
    }
}
