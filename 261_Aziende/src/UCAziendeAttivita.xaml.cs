/*
 * Code-behind for a WPF control that edits the current activity record of the shared AziendeVVM
 * model, which the second constructor stores and sets as DataContext so the XAML bindings read and
 * write it. On load the control reports its height to the model, activates the activity panel,
 * locks the code field for saved records and focuses the description. The other handlers pass
 * events on to the model or write the typed municipality into the current record.
 */
using Aziende.VVModel;
using Controlli;
using GestioneAnagrafica;
using Libreria;
using System.Windows;
using System.Windows.Input;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeAttivita.xaml
    /// </summary>
    public partial class UCAziendeAttivita : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Shared view-model that every handler uses; only the constructor taking a model sets it.
        /// </summary>
        private VVModel.AziendeVVM model = null;

        public UCAziendeAttivita()
        {
            InitializeComponent();
        }

        public UCAziendeAttivita(VVModel.AziendeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The model gets this control's Height before the activity panel is activated.
            this.model.AltezzaPannello = this.Height;
            this.model.AttivaPannelloAttivita();

            // A nonzero Id marks a record already saved, so bridator code is locked; double-clicking
            // label2 unlocks it again.
            if (model.AziendaAttivitaCorrente.Id != 0)
                txtCodice.IsEnabled = false;

            this.txtDescrizione.Focus();
        }

        private void cambioGruppoCespiti(object sender, ElementoEventArgs e)
        {
            // A null element is ignored, so the species and group lists are reloaded only when a
            // group is actually chosen.
            if (e.Elemento == null) return;
            this.model.CaricaLCespitiSpecieGruppi();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.model.Esci();
        }

        private void cmbAteco2004_LostFocus(object sender, RoutedEventArgs e)
        {
        }

        private void cmbAteco2007_LostFocus(object sender, RoutedEventArgs e)
        {
        }

        private void txtDatiAgricoliComune_LostFocus(object sender, RoutedEventArgs e)
        {
            Controlli.TextBox value = (Controlli.TextBox)sender;
            // Empty text stores null as the work municipality; other text is stored and also
            // turned into a description through DescrizioneComune.
            if (string.IsNullOrEmpty(value.Text.ToString()))
                this.model.AziendaAttivitaCorrente.DAComuneLavoro = null;
            else
            {
                this.model.AziendaAttivitaCorrente.DAComuneLavoro = value.Text.ToString();
                this.model.AziendaAttivitaCorrente.DAComuneDescrizione = GestioneAnagrafica.Varie.DescrizioneComune(value.Text.ToString());
            }
        }

        private void Label1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Undoes the lock set in UserControl_Loaded, so the code of a saved record can be
            // edited.
            this.txtCodice.IsEnabled = true;
        }

        private void cmbAteco2025_LostFocus(object sender, RoutedEventArgs e)
        {
        }
    }
}
