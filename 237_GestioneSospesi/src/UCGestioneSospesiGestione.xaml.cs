/*
 * Detail view for one open item, registered on the shared model as UCPA. Date and amount fields
 * are checked through hidden sentinel controls: entering a field enables its sentinel, tabbing out
 * lands on it, and the sentinel disables itself and asks the model to check or update. Deletion
 * needs a right-click plus a password, while row double-clicks and buttons forward the selected
 * item or Tag id to the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using GestioneSospesi.DataAccess;
using GestioneSospesi.VVModel;
using Libreria;
using LibreriaContabilita;
using Main;

namespace GestioneSospesi
{
	/// <summary>
	/// Logica di interazione per UCGestioneSospesiGestione.xaml
	/// </summary>
	public partial class UCGestioneSospesiGestione : UserControl 
    {
        private GestioneSospesiVVM model = null;
        public UCGestioneSospesiGestione()
        {
        }
		public UCGestioneSospesiGestione(GestioneSospesiVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCPA = this;
		}

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cboClifor.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnCancella_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // The box is shown modally and its text is upper-cased; Cancella runs only when
            // ControlloPassword returns true for that text with the "RD" argument.
            InputBox verifica = new InputBox("Imputare la password di conferma", Controlli.TipoTexbox.TestoMaiuscolo, 15);
            verifica.ShowDialog();
            if (Libreria.Varie.ControlloPassword(verifica.ValoreStringa, "", "RD") == true)
                model.Cancella();
        }

        private void txtDataDocumento_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == (ModifierKeys.Shift))
            {
            }
        }
        private void txtNumeroDocumento_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == (ModifierKeys.Shift))
            {
            }
        }
        private void lstSca_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaScadenza(lstSca.SelectedItem);
        }

        private void txtData_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Enabling the sentinel makes it the next focus target, so leaving the date field
            // lands on it and triggers the date check.
            txtFocusData.IsEnabled = true;
        }

        private void txtFocusData_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Disabling first keeps the sentinel out of normal tab order; an invalid date sends
            // focus back to txtData and a valid one moves on to txtDescrizione.
            txtFocusData.IsEnabled = false;
            if (model.ctrDataScadenza() == false)
                txtData.Focus();
            else
                txtDescrizione.Focus();
        }

        private void txtImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusImporto.IsEnabled = true;
        }

        private void txtImporto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // This preview runs before focus can reach txtFocusImporto, so AggiornaScadenza below
            // only ever sees amounts that passed ctrImportoScadenza.
            if (model.ctrImportoScadenza() == false)
                e.Handled = true; // rimane sul campo finchè l'input non è corretto
        }

        private void txtFocusImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusImporto.IsEnabled = false;
            // Disabled again before the update, so the sentinel can be reached only right after
            // txtImporto.
            model.AggiornaScadenza();
        }

        private void lstOperazione_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaIncpag(lstOperazione.SelectedItem);
        }

        private void ComboBox_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Every loss of focus on this combo updates the operation row, whether or not its
            // value changed.
            model.AggiornaIncpag();
        }

        private void btnPN_Click(object sender, RoutedEventArgs e)
        {
            System.Windows.Controls.Button btn = sender as System.Windows.Controls.Button;
            if (btn != null)
            {
                int? id = btn.Tag as int?;
                if (id.HasValue)
                    model.LeggiPN(id);
            }
        }

	}
}
