/*
 * Root control of the chart of accounts, sharing the page's view-model. On load it asks the
 * view-model for the structure and fills treePco, or clears the current item when there is none.
 * Picking a tree node or a search-combo entry makes a clone of it the current item and calls
 * selezionatreeview with its level.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using PianoConti.VVModel;
using PianoConti.Model;
using LibreriaContabilita.Model;

namespace PianoConti
{
    public partial class UCPianoConti
    {
        private PianoContiVVM model = null;
        public UCPianoConti(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            // Registers itself on the view-model so the view-model holds a reference to this
            // control.
            model.UCPC = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.VisualizzaStruttura();
            // With no structures there is nothing to show, so no item is current and none is being
            // created.
            if (model.ListaStrutture.Count == 0)
            {
                model.NuovoItem = false;
                model.ItemCorrente = null;
            }
            else
                model.CaricaTreeView(treePco);
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("PianoConti");
        }
        private void treePco_SelectedItemChanged(object sender, RoutedPropertyChangedEventArgs<object> e)
        {
            if (treePco.SelectedItem != null)
            {
                var tvi = treePco.SelectedItem as TreeViewItem;
                // A node whose Tag is not a Pianoconti leaves the current item unchanged.
                var item = tvi.Tag as Model.Pianoconti;
                if (item != null)
                {
                    // ItemCorrente gets the result of Clone, not the node's own Tag object.
                    model.ItemCorrente = item.Clone() as Model.Pianoconti;
                    model.selezionatreeview(model.ItemCorrente.TipoLivello );
                }
            }
        }
        private void cboStruttura_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (cboStruttura.SelectedItem != null)
                model.StrutturaCorrente = cboStruttura.SelectedItem as Model.Pianoconti;
            // Runs whether or not a structure is selected, so every time the combo loses focus the
            // structure is read again.
            model.VisualizzaStruttura();
        }

        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (cmbSchedaContabile.SelectedItem != null)
            {
                var item = cmbSchedaContabile.SelectedItem as Model.Pianoconti;
                model.ItemCorrente = item.Clone() as Model.Pianoconti;
                model.selezionatreeview(model.ItemCorrente.TipoLivello);
            }
        }

        private void btnDuplica_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right-click on the duplicate button, not a normal click, starts ImportJalvero.
            model.ImportJalvero();
        }
    }
}
