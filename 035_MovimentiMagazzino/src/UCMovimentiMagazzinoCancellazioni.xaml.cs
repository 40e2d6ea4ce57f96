/*
 * Hosts the screen for deleting stock movements. Each time it loads it builds a fresh shared
 * filter panel, hides the panel's document selector and locks off the "not sent" filter. The exit
 * and delete buttons then hand control to the view model.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;

namespace MovimentiMagazzino
{
    /// <summary>Logica di interazione per UCMovimentiMagazzinoCancellazioni.xaml</summary>
    public partial class UCMovimentiMagazzinoCancellazioni : System.Windows.Controls.UserControl
    {
        private MovimentiMagazzinoVVM model = null;
        public UCMovimentiMagazzinoCancellazioni()
        {
        }
        public UCMovimentiMagazzinoCancellazioni(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// The panel is rebuilt on every load, so a filter instance left in model.UCMF by another
        /// screen is replaced by this one.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            grdFiltri.Children.Clear();
            model.UCMF = new UCMovimentiMagazzinoFiltri(model);
            // The document label and combo are hidden and the combo disabled, so no document
            // choice can be made on this screen.
            model.UCMF.lblDocmag.Visibility = Visibility.Hidden;
            model.UCMF.cboDocmag.Visibility = Visibility.Hidden;
            model.UCMF.cboDocmag.IsEnabled = false;
            grdFiltri.Children.Add(model.UCMF);
            // The "not sent" filter is locked off and bridator bound flag reset, so stale state from
            // another screen cannot narrow the deletion.
            model.UCMF.chkNonInviate.IsEnabled = false;
            model.swFeNoninviate = false;
            model.UCMF.txtDallaData.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e) { model.ChiudiPaginaCancellazionii(); }
        /// <summary>
        /// The deletion runs in the view model, using whatever filters are bound there.
        /// </summary>
        private void btnCancella_Click(object sender, RoutedEventArgs e) { model.CancellazioniMovimenti(); }
    }
}
