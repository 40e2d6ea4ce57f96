/*
 * Code-behind for the filter screen: it takes the shared FatturazionedifferitaVVM, makes it the
 * DataContext, and passes UI events to it. Focus starts on the DDT combo, exit closes the page
 * through InfoGlobali, and a right click on the generate button calls CaricaDatidx.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Fatturazionedifferita.VVModel;
using Libreria;
using Controlli;


namespace Fatturazionedifferita
{
    public partial class UCFatturazionedifferita
    {
        /// <summary>
        /// View model given to the constructor, kept so the event handlers can call it.
        /// </summary>
        FatturazionedifferitaVVM model = null;

        public UCFatturazionedifferita(FatturazionedifferitaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #region 3) Gestione Eventi


        #region 3.1) Controlli Generici

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cboDDT.Focus();
        }
        void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Fatturazionedifferita");
        }
        #endregion

        #region 3.2) Controlli User - Control

        private void btnGenera_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CaricaDatidx();
        }
        #endregion

        #region 3.3) Combobox

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // With Shift held, the check is skipped and focus may leave freely.
            if (Keyboard.Modifiers == System.Windows.Input.ModifierKeys.Shift) return;         
            // When ctrCantiere returns false, marking the event handled keeps keyboard focus in
            // the combo.
            if(!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))
                e.Handled = true;
        }
        #endregion

        #region 8) Lista - Radio

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Any selection change that leaves TipoStampa at "D" forces swDocumentoSospeso back to
            // false.
            if (model.TipoStampa == "D") model.swDocumentoSospeso = false;
        }
        #endregion
        #endregion
    }
}
