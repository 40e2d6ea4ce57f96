/*
 * Editor for a movement identified by article id, which adds a site check to the article focus
 * relay. Focus cannot leave cmbCantiere while model.ctrCantiere rejects the movement's
 * IdAppaltoCommessa and IdCantiere pair. txtFocusServizio, enabled only when cboServizio gains
 * focus, forwards focus to cboServizio, cmbUM or cmbSottoconto depending on the article and the
 * visible sections.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Xps;
using Controlli;
using LibreriaMagazzino;
using Microsoft.Win32;
using Libreria;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;

namespace AcquisizioneFrontOffice
{
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiIdArticolo : UserControl
    {
        private AcquisizioneFrontOfficeVVM model = null;

        /// <summary>
        /// Registers this control on the shared model, which also becomes bridator binding source.
        /// </summary>
        public UCAcquisizioneFrontOfficeRaccordoMovimentiIdArticolo(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            model.UCAFORRMIA = this;
        }

        #region Eventi

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Holding Shift skips the check, so focus can leave the site combo even when the pair
            // would fail.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            // No check runs while model.RaccordoCorrente is null.
            if (model.RaccordoCorrente == null) return;
            // Marking the preview event handled cancels the focus change, so focus stays in
            // cmbCantiere until ctrCantiere returns true.
            if (!model.ctrCantiere(model.RaccordoMovimentoCorrente.IdAppaltoCommessa, model.RaccordoMovimentoCorrente.IdCantiere)) e.Handled = true;
        }

        private void cboServizio_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusServizio.IsEnabled = true;
        }

        private void txtFocusServizio_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The box is disabled again at once; cboServizio's focus handler is what enables it
            // again.
            txtFocusServizio.IsEnabled = false;

            if (model.RaccordoMovimentoCorrente.IdArticolo.IsNullOrZero()) cboServizio.Focus();
            else
            {
                model.ctrIdArticolo();

                // This matches the article editor, except that focus goes to the cmbUM or
                // cmbSottoconto combos instead of text boxes.
                if (model.swMagazzinoMovimenti == Visibility.Visible) cmbUM.Focus();
                else if (model.swContabilitaMovimenti == Visibility.Visible) cmbSottoconto.Focus();
            }
        }
        
        #endregion
    }
}
