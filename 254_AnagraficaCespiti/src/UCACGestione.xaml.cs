/*
 * Hosts the asset detail form and registers itself on the model as UCACGE. On load it rebuilds the
 * shared panel with "Anagrafica" active, and two focus handlers validate the site and read the
 * coefficient for the chosen group.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using AnagraficaCespiti;
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti;
using ControlliWPF = Controlli;

namespace AnagraficaCespiti
{
	/// <summary>
	/// Interaction logic for UCAnagraficaCespitiGestione.xaml
	/// </summary>

	public partial class UCAnagraficaCespitiGestione : UserControl
	{
        AnagraficaCespitiVVM model = null;

        public UCAnagraficaCespitiGestione()
        { }
		public UCAnagraficaCespitiGestione(AnagraficaCespitiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			DataContext = this.model;
            model.UCACGE = this;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            // The height is stored before CreaPannello runs.
            this.model.AltezzaPannello = this.Height;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Anagrafica";
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        /// <summary>
        /// Handling PreviewLostKeyboardFocus cancels the focus change, so the combo keeps focus
        /// until ctrCantiere accepts the IdCommessa and IdCantiere pair. Holding Shift alone, or
        /// having no CespiteCorrente, lets focus leave without the check. Shift combined with Ctrl
        /// is not equal to ModifierKeys.Shift, so the check still runs.
        /// </summary>
        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (System.Windows.Input.Keyboard.Modifiers == System.Windows.Input.ModifierKeys.Shift)
                return;

            if (model.CespiteCorrente == null)
                return;
            else
                if (!model.ctrCantiere(model.CespiteCorrente.IdCommessa, model.CespiteCorrente.IdCantiere))
                    e.Handled = true;
        }

        private void ComboRicerca_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // IdVoce is nullable; Value throws if the selected group has none. CespiteCorrente is
            // not null-checked here.
            if (this.cmbVoce.SelectedItem != null)
                model.CespiteCorrente.IdVoce = ((Cespitigruppi)this.cmbVoce.SelectedItem).IdVoce.Value;
            // LeggiCoefficiente runs even when no group is selected.
            model.LeggiCoefficiente();
        }

	}
}
