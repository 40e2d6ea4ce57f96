/*
 * Code-behind for the bill-of-materials panel, bound to the shared ArticoliVVM. On load it
 * registers itself with the model as UCDB, builds the tree from the current item's
 * ListaDistintaBase and stores the exploded component list in ListaDbDettaglio. It then starts
 * from a blank ItemDbCorrente. Selecting a tree node puts that node's line into edit. Adding picks
 * the next sequence number, and leaving the article combo resolves the child item id through
 * VarieMagazzino.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using LibreriaMagazzino;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliDistintabase.xaml
    /// </summary>
    public partial class UCArticoliDistintabase : UserControl
    {
        private VVModel.ArticoliVVM model = null;

        public UCArticoliDistintabase()
        {
        }

        public UCArticoliDistintabase(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            // The quantity box uses the decimal count from the warehouse settings, read once when
            // the panel is built.
            TxtQuantita.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliQuantita.Value;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            model.UCDB = this;
            // Clears the model's swDistintaBase flag each time the panel loads.
            model.swDistintaBase = false;

            DistintaBase.CaricaTreeView(treeDistintaBase, model.ItemCorrente.ListaDistintaBase);
            model.ListaDbDettaglio = DistintaBase.EsplosioneDistintaBase(model.ItemCorrente.ListaDistintaBase, null, 0, 0, System.DateTime.MinValue, null, model.DGMagazzino);
            // A fresh, empty line is set as current so no earlier line stays in edit after the
            // panel opens.
            model.ItemDbCorrente = new LibreriaMagazzino.Model.DistintaBase();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void treeDistintaBase_SelectedItemChanged(object sender, RoutedPropertyChangedEventArgs<object> e)
        {
            // Each tree node carries its DistintaBase line in Tag. Nodes whose Tag is not one are
            // ignored.
            if (treeDistintaBase.SelectedItem != null)
            {
                TreeViewItem uu = treeDistintaBase.SelectedItem as TreeViewItem;
                LibreriaMagazzino.Model.DistintaBase wdistintabase = uu.Tag as LibreriaMagazzino.Model.DistintaBase;
                if (wdistintabase != null)
                    model.ModificaDb(wdistintabase);
            }
        }

        private void btnAggiungiDistintaBAse_Click(object sender, RoutedEventArgs e)
        {
            // The new sequence number is 10 plus the selected node's Progressivo, or 10 plus the
            // last line's when nothing is selected. It is 10 when the list is empty. For example,
            // a selected node with 20 gives 30, and a last line of 40 with no selection gives 50.
            short wProgressivo = 10;
            if (treeDistintaBase.SelectedItem != null)
            {
                TreeViewItem uu = treeDistintaBase.SelectedItem as TreeViewItem;
                LibreriaMagazzino.Model.DistintaBase distintabase = uu.Tag as LibreriaMagazzino.Model.DistintaBase;
                // Throws if the selected tree node has no DistintaBase in bridator Tag; the short cast
                // can wrap past 32767.
                wProgressivo = (short)(wProgressivo + distintabase.Progressivo);
            }
            else
            {
                if (model.ItemCorrente.ListaDistintaBase.Count() != 0)
                    wProgressivo = (short)(wProgressivo + model.ItemCorrente.ListaDistintaBase.Last().Progressivo);
            }
    
            model.AggiungiDb(wProgressivo);
            // Focus is put on the sequence number so the proposed value can be checked or changed
            // first.
            TxtProgressivo.Focus();
        }

        private void cboArticoloDb_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            Articoli.Model.ListaArticoli wArticoli = cboArticoloDb.SelectedItem as Model.ListaArticoli;

            // With no article picked, the event is marked handled, which keeps focus in the combo
            // until a valid article is chosen. Otherwise IdArticoloFiglio is replaced by the id
            // that CercaProduttore returns for the chosen article and the current child id.
            if (wArticoli == null)
                e.Handled = true;
            else
            model.ItemDbCorrente.IdArticoloFiglio = VarieMagazzino.CercaProduttore(wArticoli.Id, model.ItemDbCorrente.IdArticoloFiglio).Value;
        }
    }
}
