/*
 * Binds the commessa ID view to the shared view model and checks the site combo before it gives up
 * keyboard focus.
 */
using System.Windows;
using System.Windows.Controls;
using AcquisizioneFrontOffice.VVModel;
using Controlli;
using Libreria;
using Microsoft.EntityFrameworkCore.Metadata.Conventions;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeIdCommessa.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeIdCommessa : UserControl
	{
		AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeIdCommessa(AcquisizioneFrontOfficeVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        /// <summary>
        /// Marking the preview event handled keeps focus in the combo while ctrCantiere rejects the
        /// commessa and site pair. Holding Shift, or having no current raccordo, lets focus leave
        /// without the check.
        /// </summary>
        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (System.Windows.Input.Keyboard.Modifiers == System.Windows.Input.ModifierKeys.Shift)
                return;
            if (model.RaccordoCorrente == null)
                return;
            if (!model.ctrCantiere(model.RaccordoCorrente.IdAppaltoCommessa, model.RaccordoCorrente.IdCantiere))
                e.Handled = true;
        }

    }
}
