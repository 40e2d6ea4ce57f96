/*
 * Code-behind of the renumbering form. It binds itself to the shared view-model and registers
 * itself as the model's UCRI so that the model can move focus. It turns focus and click events
 * into calls on that model: company change, activity check, starting the renumbering and closing
 * the page.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneAnagrafica.Model;
using Controlli;
using GestioneAnagrafica.DataAccess;
using Libreria;
using RinumerazioneProtocolli.VVModel;

namespace RinumerazioneProtocolli
{
    /// <summary>
    /// Logica di interazione per UCRinumerazioneProtocolli.xaml
    /// </summary>
    public partial class UCRinumerazioneProtocolli : System.Windows.Controls.UserControl
    {
        RinumerazioneProtocolliVVM model = null;

        public UCRinumerazioneProtocolli(RinumerazioneProtocolliVVM  model)
        {
            InitializeComponent();

            // Setting model.UCRI here is what lets the view-model focus txtEsercizio; until this
            // line runs, the model sees UCRI as null.
            this.model = model;
            this.DataContext = model;
            model.UCRI = this;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("RinumerazioneProtocolli");
        }

        private void btnRinumera_Click(object sender, RoutedEventArgs e)
        {
            model.Rinumera();
        }

        #region Controllo dei dati
        /// <summary>
        /// Leaving the company combo copies the selection into the model and into the global
        /// current-company id and name. It then has the model reload that company's activities and
        /// year.
        /// </summary>
        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AziendaCorrente = cmbAzienda.SelectedItem as Aziende;
            Libreria.InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
            Libreria.InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtAttivita.IsEnabled = true;
        }

        /// <summary>
        /// txtAttivita acts as a focus stop after the activity combo: it disables itself and checks
        /// the chosen activity against the selected year.
        /// </summary>
        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtAttivita.IsEnabled = false;
            if (model.AttivitaCorrente != null)
                model.SceltaAttivita();
        }


        #endregion

    }
}
