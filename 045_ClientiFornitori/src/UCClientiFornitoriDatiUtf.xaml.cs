/*
 * Code-behind for a panel bound to the shared ClientiFornitoriVVM. The model flag swUftFocusable
 * follows whether the current item has an acciseTipoOperatore set. It is updated both on load and
 * whenever the type combo changes.
 */
using ClientiFornitori.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriDatiUtf.xaml
    /// </summary>
    public partial class UCClientiFornitoriDatiUtf : UserControl
    {
        private ClientiFornitoriVVM? model = null;
        public UCClientiFornitoriDatiUtf()
        {
        }

        public UCClientiFornitoriDatiUtf(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            // Null and 0 both count as no operator type: swUftFocusable is false for them and true
            // for any other value.
            if (model.ItemCorrente.acciseTipoOperatore == null || model.ItemCorrente.acciseTipoOperatore == 0)
                model.swUftFocusable = false;
            else
                model.swUftFocusable = true;
            cmbacciseTipo.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbacciseTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Unlike load, a change to no type also empties acciseCodice and
            // acciseStatoProvenienzaDestinazione, so values left from the previous type are not
            // kept.
            if (FunzioniNumeriche.IsNullOrZero<int?>(model.ItemCorrente.acciseTipoOperatore))
            {
                model.swUftFocusable = false;
                model.ItemCorrente.acciseCodice = string.Empty;
                model.ItemCorrente.acciseStatoProvenienzaDestinazione = string.Empty;
            }
            else
                model.swUftFocusable = true;
        }
    }
}
