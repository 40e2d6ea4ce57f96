/*
 * Editor for a raccordo movement tied to an article, bound to the shared view-model.
 * txtFocusServizio acts as a focus relay: entering cboServizio enables it, and when focus then
 * reaches it, it disables itself and forwards focus according to the current article and to which
 * movement sections are visible.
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
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiArticolo : UserControl
    {
        private AcquisizioneFrontOfficeVVM model = null;

        /// <summary>
        /// Registers this control on the shared model, which also becomes bridator binding source.
        /// </summary>
        public UCAcquisizioneFrontOfficeRaccordoMovimentiArticolo(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            model.UCAFORRMA = this;
        }

        #region Eventi

        private void cboServizio_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusServizio.IsEnabled = true;
        }

        private void txtFocusServizio_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The box is disabled again at once; only cboServizio's focus handler enables it
            // again.
            txtFocusServizio.IsEnabled = false;

            // If no article is chosen yet, focus goes back to the service combo. Otherwise
            // model.ctrIdArticolo runs, then focus moves to txtUM, or to txtSottoconto when only
            // accounting is visible. When neither section is visible, focus is not moved here.
            if (model.RaccordoMovimentoCorrente.IdArticolo.IsNullOrZero()) cboServizio.Focus();
            else
            {
                model.ctrIdArticolo();

                if (model.swMagazzinoMovimenti == Visibility.Visible) txtUM.Focus();
                else if (model.swContabilitaMovimenti == Visibility.Visible) txtSottoconto.Focus();
            }
        }

        #endregion
    }
}
