/*
 * Code-behind for the edit form of one numerazione, bound to the shared NumerazioniVVM. On load it
 * disables each label and field pair whose Richiesta flag in TipinumerazioniCorrente is not true.
 * It focuses the first enabled key field in the order azienda, attivita, anno, alphabetic code,
 * numeric code, falling back to txtValore. The azienda and attivita combos refuse to give up
 * keyboard focus until an item is chosen. On leaving, they write the choice into ItemCorrente and
 * the model, and a chosen azienda reloads the attivita list.
 */
using GestioneAnagrafica.Model;
using Numerazioni.VVModel;
using System.Windows;
using System.Windows.Input;

namespace Numerazioni
{
    /// <summary>
    /// Logica di interazione per UCNumerazioniGestione.xaml
    /// </summary>
    public partial class UCNumerazioniGestione : System.Windows.Controls.UserControl
    {
        private NumerazioniVVM model = null;

        #region Costruttori
        /// <summary>
        /// Skips InitializeComponent and leaves model null; only the constructor taking a
        /// NumerazioniVVM builds the controls and binds them.
        /// </summary>
        public UCNumerazioniGestione()
        {
            
        }
        public UCNumerazioniGestione(NumerazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        #endregion

        #region Nascondo i campi e i label a seconda di ciò che si puo modificare
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Records whether a field has already taken focus, so only the first enabled one in
            // order gets it. For example, with azienda off and attivita and anno on, cmbAttivita
            // gets focus and txtAnno does not.
            bool focus = false;
            // Any value other than true disables both the label and the field.
            if (model.TipinumerazioniCorrente.RichiestaAzienda != true)
            {
                lblAzienda.IsEnabled = false;
                cmbAzienda.IsEnabled = false;
            }
            else
            {
                focus = true;
                cmbAzienda.Focus();
            }

            if (model.TipinumerazioniCorrente.RichiestaAttivita != true)
            {
                lblAttivita.IsEnabled = false;
                cmbAttivita.IsEnabled = false;
            }
            else
            {
                if (focus == false)
                {
                    focus = true;
                    cmbAttivita.Focus();
                }
            }

            if (model.TipinumerazioniCorrente.RichiestaAnno != true)
            {
                lblAnno.IsEnabled = false;
                txtAnno.IsEnabled = false;
            }
            else
            {
                if (focus == false)
                {
                    focus = true;
                    txtAnno.Focus();
                }
            }

            // The alphabetic code is checked before the numeric one, so it takes focus first when
            // both are required.
            if (model.TipinumerazioniCorrente.RichiestaCodiceAlf != true)
            {
                lblCodicealf.IsEnabled = false;
                txtCodicealf.IsEnabled = false;
            }
            else
            {
                if (focus == false)
                {
                    focus = true;
                    txtCodicealf.Focus();
                }
            }

            if (model.TipinumerazioniCorrente.RichiestaCodiceNum != true)
            {
                lblCodicenum.IsEnabled = false;
                txtCodicenum.IsEnabled = false;
            }
            else
            {
                if (focus == false)
                {
                    focus = true;
                    txtCodicenum.Focus();
                }
            }

            // No key field is required, so focus goes to the value field.
            if (focus == false)
            {
                txtValore.Focus();
            }


            // NumeroAlternativo and Sezionale only enable or disable fields and play no part in
            // choosing focus.
            if (model.TipinumerazioniCorrente.RichiestaNumeroAlternativo != true)
            {
                lblNumeroalternativo.IsEnabled = false;
                txtNumeroalternativo.IsEnabled = false;
            }

            // Without sezionale, the prefix, digit-count and suffix fields are all disabled
            // together.
            if (model.TipinumerazioniCorrente.RichiestaSezionale != true)
            {
                lblPrefisso.IsEnabled = false;
                txtPrefisso.IsEnabled = false;
                lblNumerocifre.IsEnabled = false;
                txtNumerocifre.IsEnabled = false;
                lblSuffisso.IsEnabled = false;
                txtSuffisso.IsEnabled = false;
            }


        }
        #endregion

     
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnUtilizzoC59_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneUtilizzoC59();
        }


        /// <summary>
        /// Marking the event handled with no selection cancels the focus change, keeping the user
        /// in cmbAzienda until an azienda is picked.
        /// </summary>
        private void cmbAzienda_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (cmbAzienda.SelectedItem == null)
            {
                e.Handled = true;
            }
            else
            {
                // The code goes to ItemCorrente and the object to AziendaCorrente before
                // CaricaAttivita runs, so the reload sees the newly chosen azienda.
                model.ItemCorrente.Azienda = (cmbAzienda.SelectedItem as Aziende).Codice;
                model.AziendaCorrente = cmbAzienda.SelectedItem as Aziende;
                model.CaricaAttivita();
            }
        }

        /// <summary>
        /// Despite its name, this handler applies the same rule to cmbAttivita: focus is kept while
        /// nothing is selected, otherwise the attivita object and its Codice are stored in the
        /// model.
        /// </summary>
        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (cmbAttivita.SelectedItem == null)
            {
                e.Handled = true;
            }
            else
            {
                model.AttivitaCorrente = cmbAttivita.SelectedItem as Numerazioni.Model.Aziendeattivita;
                model.ItemCorrente.Attivita = (cmbAttivita.SelectedItem as Numerazioni.Model.Aziendeattivita).Codice;
            }
        }
    }
}
