/*
 * The page's main control: it binds to the shared view-model and registers itself as model.UCEC.
 * On load it either loads the data directly or shows the input controls and waits for the filters.
 * Its handlers cover several jobs: they close the page, print, and scroll the active row list to
 * its first or last row. They also push the selected company into the global state and drive the
 * activity and year choice. Finally, they check the construction-site field before focus leaves it
 * and download attachments for idfe.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using EstrattoConto.VVModel;

namespace EstrattoConto
{
    public partial class UCEstrattoConto : UserControl
    {
        #region Dichiarazioni

        EstrattoContoVVM model = null;

        /// <summary>
        /// Allegati_Click passes this id to VVMFE.ScaricaAttach; it starts at 0.
        /// </summary>
        public int idfe = 0;

        #endregion

        #region Costruttori

        public UCEstrattoConto(EstrattoContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
            model.UCEC = this;
        }

        #endregion

        #region Metodi

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // When swPN is set, the data is loaded at once. Otherwise the controls are shown and
            // the cursor starts on the year field.
            if (model.swPN)
                model.CaricaDati();
            else
            {
                model.VisualizzaUC();
                txtEsercizio.Focus();
            }

            // This runs in both branches, after loading or showing the controls.
            model.UCDocumento(false, "X");
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("EstrattoConto");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaEC();
        }

        private void btnDown_Click(object sender, RoutedEventArgs e)
        {
            if (model.ListaEC != null)
            {
                // LastOrDefault returns null on an empty list, and then no scrolling happens.
                Model.ListaEC ultimo = model.ListaEC.Select(dati => dati).LastOrDefault();
                if (ultimo != null) PosizioneLista(ultimo);
            }
        }

        private void btnUp_Click(object sender, RoutedEventArgs e)
        {
            if (model.ListaEC != null)
            {
                // This is the first row, even though the variable is named ultimo.
                Model.ListaEC ultimo = model.ListaEC.Select(dati => dati).FirstOrDefault();
                if (ultimo != null) PosizioneLista(ultimo);
            }
        }

        private void PosizioneLista(Model.ListaEC ultimo)
        {
            // swNoDescrizione picks which list control is on screen: UCECND or UCECD. Each control
            // sets that reference in its own constructor. UpdateLayout forces the layout pass so
            // the scroll takes effect right away.
            if (model.swNoDescrizione)
            {
                model.UCECND.lstEC.ScrollIntoView(ultimo);
                model.UCECND.lstEC.UpdateLayout();
            }
            else
            {
                model.UCECD.lstEC.ScrollIntoView(ultimo);
                model.UCECD.lstEC.UpdateLayout();
            }
        }

        private void cmbAzienda_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            // The global company id (cast to short) and name are copied from model.AziendaCorrente
            // before ImpostaAzienda is called.
            Libreria.InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
            Libreria.InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The activity box is enabled only for the moment it receives focus; bridator own focus
            // handler disables it again and opens the activity choice.
            txtAttivita.IsEnabled = true;
        }

        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Turning the box off again means it cannot be edited directly; the value comes from
            // SceltaAttivita.
            txtAttivita.IsEnabled = false;
            model.SceltaAttivita();
        }

        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Ignora il Focus quando è premuto [SHIFT].
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;

            // swEsercizio is true only while this SceltaAttivita call runs, and it is reset to
            // false when the call returns.
            model.swEsercizio = true;
            model.SceltaAttivita();
            model.swEsercizio = false;
        }

        private void cmbTipoConto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CtrTipoConto();
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Ignora il Focus quando è premuto [SHIFT].
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;

            // Marking a PreviewLostKeyboardFocus event as handled cancels the focus change. The
            // cursor therefore stays on the construction-site field until ctrCantiere accepts the
            // contract and site ids.
            if (!model.ctrCantiere(model.IdAppaltoCommessa, model.IdCantiere)) e.Handled = true;
        }

        private void Chiudi_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiDocumento();
        }

        private void Allegati_Click(object sender, RoutedEventArgs e)
        {
            // Uses whatever value idfe holds at the moment of the click.
            model.VVMFE.ScaricaAttach(idfe);
        }

        #endregion
    }
}
