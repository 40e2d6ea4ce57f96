/*
 * Edits the model's AziendaEnteCorrente record. On load it collapses the model's Pannello and
 * reports its height. Leaving the comune field stores the code and its looked-up description.
 * Choosing a cassa edile or one of its accounts writes the choice back to the model.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.Model;
using Aziende.VVModel;
using Controlli;
using Libreria;

namespace Aziende
{
    public partial class UCAziendeEnti : UserControl
    {
        AziendeVVM model = null;

        #region Costruttori e load

        public UCAziendeEnti()
        {
            InitializeComponent();
        }

        public UCAziendeEnti(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        /// <summary>
        /// The sender is cast to Controlli.TextBox, so this handler throws if it is attached to any
        /// other control type.
        /// </summary>
        private void txtDatiAgricoliComune_LostFocus(object sender, RoutedEventArgs e)
        {
            Controlli.TextBox Comune = (Controlli.TextBox)sender;
            // An empty field clears DAComune but keeps the old DAComuneDescrizione; otherwise the
            // code and the description from GestioneAnagrafica.Varie.DescrizioneComune are both
            // set.
            if (string.IsNullOrEmpty(Comune.Text.ToString())) model.AziendaEnteCorrente.DAComune = null;
            else
            {
                model.AziendaEnteCorrente.DAComune = Comune.Text.ToString();
                model.AziendaEnteCorrente.DAComuneDescrizione = GestioneAnagrafica.Varie.DescrizioneComune(Comune.Text.ToString());
            }
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = Height;
            // An Id of 0 lets the user pick the ente type; for any other Id the type combo is
            // disabled and focus moves to txtMatricola.
            if (model.AziendaEnteCorrente.Id == 0) cboTipoEnte.Focus();
            else
            {
                cboTipoEnte.IsEnabled = false;
                txtMatricola.Focus();
            }
        }

        private void ComboBox_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // A cleared selection leaves CassaEdileCorrente at its previous value.
            if (cmbCassaEdile.SelectedItem != null)
            {
                model.CassaEdileCorrente = cmbCassaEdile.SelectedItem as Casseedili;
            }
        }

        private void cmbIban_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // Only the Id of the chosen Casseediliconticorrenti is stored; a null selection or a
            // missing AziendaEnteCorrente leaves IdIbanCassaedile unchanged.
            var cassaedili = cmbIban.SelectedItem as Casseediliconticorrenti;
            if (model.AziendaEnteCorrente != null && cassaedili != null)
                model.AziendaEnteCorrente.IdIbanCassaedile = cassaedili.Id;
        }
        #endregion
    }
}
