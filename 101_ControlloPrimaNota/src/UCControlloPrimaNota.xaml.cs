/*
 * Connects a WPF control to a shared view model: the constructor makes the model its DataContext
 * and stores itself on it, and every handler passes its action on to that model. On load it also
 * hides an option depending on global licence and debug settings.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;

using ControlloPrimaNota.VVModel;
using System.Windows.Controls.Primitives;
using ControlloPrimaNota.Model;

namespace ControlloPrimaNota
{
    public partial class UCControlloPrimaNota : UserControl
    {
        private ControlloPrimaNotaVVM model = null;

        public UCControlloPrimaNota(ControlloPrimaNotaVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            model.UCCPN = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Unless the licence code is one of these two values or debug mode is on, the checkbox
            // is hidden and disabled and its model flag is cleared, so the setting is off as well
            // as invisible.
            if (InfoGlobali.LicenzaUso != "23" && InfoGlobali.LicenzaUso != "723" && !InfoGlobali.ModalitaDebug)
            {
                cbxRiviera.Visibility = Visibility.Hidden;
                cbxRiviera.IsEnabled = false;
                model.swCostoRiviera = false;
            }

            txtEsercizio.Focus(); 
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("ControlloPrimaNota");
        }

        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            model.Controlli();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // The global company id and name are updated before ImpostaAzienda runs.
            InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Focusing the combo enables the text box so that moving focus onward can land on it.
            txtAttivita.IsEnabled = true;
        }

        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Disabling the text box again means each pass through it triggers SceltaAttivita at
            // most once, and only when an activity is chosen.
            txtAttivita.IsEnabled = false;
            if (model.AttivitaCorrente != null)
                model.SceltaAttivita();
        }

        private void lstCpn_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaPN((ListaErrori)lstCpn.SelectedItem);
        }

        private void lstCpn_KeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                // Pressing Enter with nothing selected is ignored.
                if (lstCpn.SelectedItem == null)
                    return;

                model.ModificaPN((ListaErrori)lstCpn.SelectedItem);
            }
        }
    }
}
