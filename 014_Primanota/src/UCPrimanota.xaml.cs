/*
 * Code-behind for the main prima nota view. It binds to the shared PrimanotaVVM and stores itself
 * in the model's UCPN, and most handlers only forward a button, mouse or focus event to a model
 * method. The view itself scrolls lstListaPN to its first or last row. It also reads record ids
 * out of button Tags and feeds them to LeggiMovimento, LeggiXml and document recall. The year and
 * account-type checks are skipped while Shift is held.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Linq;

namespace Primanota
{
    /// <summary>
    /// Logica di interazione per UCPrimanota.xaml
    /// </summary>
    public partial class UCPrimanota : UserControl
    {
        private Primanota.VVModel.PrimanotaVVM model = null;
        /// <summary>
        /// Public id passed to VVMFE.ScaricaAttach when the attachments button is clicked; it
        /// starts at 0 and nothing in this class changes it.
        /// </summary>
        public int idfe = 0;
        
        public UCPrimanota(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Gives the model a reference back to this view, alongside the DataContext binding set
            // just above.
            model.UCPN = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCDocumento( false, "V");
        }
        //============================================================================
        private void Chiudi_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiDocumento();
        }
        //============================================================================
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The "Primanota" page closes only while the model's swFineLetturaPN flag is true;
            // otherwise the click does nothing.
            if (model.swFineLetturaPN) Libreria.InfoGlobali.ChiudiPagina("Primanota");
        }
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiListaPN();
        }
        private void btnVaia_Click(object sender, RoutedEventArgs e)
        {
            model.Vaia();
        }
        private void btnProtocollo_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaProtocollo();
        }
        private void btnDocumento_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaDocumento();
        }
        private void btnDocumento_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            model.CtrFe();
        }
        private void btnVisualizza_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.RiletturaTabelle();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaPN();
        }
        private void btnExport_Click(object sender, RoutedEventArgs e)
        {
            model.ExportImportPN();
        }
        private void btnDown_Click(object sender, RoutedEventArgs e)
        {
            // A null or empty ListaPN leaves row null and the click does nothing. Otherwise the
            // last row is scrolled into view, and UpdateLayout forces the layout pass at once.
            if (model.ListaPN != null)
            {
                var list = (from dati in model.ListaPN select dati);
                var row = list.LastOrDefault();

                if (row != null)
                {
                    lstListaPN.ScrollIntoView(row);
                    lstListaPN.UpdateLayout();
                }
            }
        }
        private void btnUp_Click(object sender, RoutedEventArgs e)
        {
            // Mirror of btnDown_Click, scrolling to the first row instead of the last.
            if (model.ListaPN != null)
            {
                var list = (from dati in model.ListaPN select dati);
                var row = list.FirstOrDefault();

                if (row != null)
                {
                    lstListaPN.ScrollIntoView(row);
                    lstListaPN.UpdateLayout();
                }
            }
        }
        private void cmbAttivita_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ControlloAttivita();
        }
        private void txtEsercizio_LostFocus(object sender, RoutedEventArgs e)
        {
            // When focus leaves while Shift is held, as with Shift+Tab, the year check is skipped.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            // An empty string is passed; bridator meaning is set in the model.
            model.CtrEsercizio("");
        }
        private void cmbTipoConto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Same Shift rule: a selection change made with Shift held does not run CtrTipoConto.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            model.CtrTipoConto();
        }
        private void lstListaPN_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is passed as is, so it is null when the double click happens with no
            // row selected.
            model.Modifica(lstListaPN.SelectedItem);
        }
        private void btnMM_Click(object sender, RoutedEventArgs e)
        {
            int? id = leggibottone(sender);
            if (id != null)
                model.LeggiMovimento(id);
        }
        private void btnXml_Click(object sender, RoutedEventArgs e)
        {
            int? id = leggibottone(sender);
            if (id != null)
                model.LeggiXml(id);
        }
        /// <summary>
        /// Returns the Tag when the sender is a Button whose Tag holds a boxed int. A sender of
        /// another type, or a Tag of another type such as the string "5", gives null. The callers
        /// then do nothing.
        /// </summary>
        private int? leggibottone(object sender)
        {
            int? id = null;
            var tag = sender as Button;
            if (tag != null)
                id = tag.Tag as int?;
            return id;
        }
        private void btnDoc_Click(object sender, RoutedEventArgs e)
        {
            int? id = leggibottone(sender);
            if (id != null)
                LibreriaContabilita.Varie.RichiamoDocumenti(id.Value);
        }
        private void Allegati_Click(object sender, RoutedEventArgs e)
        {
            model.VVMFE.ScaricaAttach(idfe);
        }

    }
}
