/*
 * Editor for a movement identified by resource id. Before focus may leave cmbCantiere,
 * model.ctrCantiere validates the movement's IdAppaltoCommessa and IdCantiere.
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
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiIdRisorsa : UserControl
    {
        private AcquisizioneFrontOfficeVVM model = null;

        /// <summary>
        /// Registers this control on the shared model, which also becomes bridator binding source.
        /// </summary>
        public UCAcquisizioneFrontOfficeRaccordoMovimentiIdRisorsa(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            model.UCAFORRMIS = this;
        }

        #region Eventi

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The modifier is read at the moment focus is leaving; if it is exactly Shift, the
            // move goes through unchecked.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            // With no current raccordo, the site is not checked and focus moves freely.
            if (model.RaccordoCorrente == null) return;
            // Handling the preview event stops the focus change, so the site combo keeps focus
            // until the pair passes ctrCantiere.
            if (!model.ctrCantiere(model.RaccordoMovimentoCorrente.IdAppaltoCommessa, model.RaccordoMovimentoCorrente.IdCantiere)) e.Handled = true;
        }
        
        #endregion
    }
}
