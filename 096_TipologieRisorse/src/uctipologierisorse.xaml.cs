/*
 * Edits the current resource type held by the shared view model and hosts a sub-panel below it for
 * that type. On load, a new record (Id 0) puts focus on the type combo and enables code change. An
 * existing record locks the type, disables code change and builds the sub-panel at once. The
 * sub-panel is rebuilt whenever the type combo loses focus. The buttons pass merge, area and
 * detail actions to the view model.
 */
using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per uctipologierisorse.xaml
    /// </summary>
    public partial class UCTipologieRisorse : UserControl
    {
        VVModel.TipologieRisorseVVM model = null;
        public UCTipologieRisorse()
        {
            InitializeComponent();
        }
        public UCTipologieRisorse(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (model.TRCorrente.Id == 0)
            {
                cmbTipo.Focus();
                model.swCambioCodice = true;
            }
            else
            {
                cmbTipo.IsEnabled = false;
                model.swCambioCodice = false;
                txtDescrizione.Focus();
                VerificaTipo();
            }
        }

        private void cmbTipo_LostFocus(object sender, RoutedEventArgs e)
        {
            VerificaTipo();
        }
        private void VerificaTipo()
        {
            gridfiglio.Children.Clear();
            UserControl frame = new UserControl();
            // A type other than A, C or R leaves an empty UserControl in the grid, so the previous
            // sub-panel is still removed.
            switch (model.TRCorrente.Tipo)
            {
                case "A":
                    frame = new UCTipologieRisorseAllotment(model);
                    break;
                case "C":
                    frame = new UCTipologieRisorseCamere(model);
                    break;
                case "R":
                    frame = new UCTipologieRisorseRisorse(model);
                    break;
            }
            gridfiglio.Children.Add(frame);
        }

        private void txtCodice_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A double-click toggles whether the code may be changed, overriding the value set on
            // load.
            model.swCambioCodice = !model.swCambioCodice;
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            // A record with Id 0 has not been saved yet, so merging onto it is refused.
            if (model.TRCorrente.Id == 0)
            {
                MessageBox.Show("Non è possibile accorpare su questa tipologia!");
                return;
            }
            model.Accorpa();
        }

        private void BtnArea_Click(object sender, RoutedEventArgs e)
        {
            model.GetAree();
        }

        private void btnDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneDescrizioneDettaglio();
        }
    }
}
