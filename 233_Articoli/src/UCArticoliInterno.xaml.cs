/*
 * Binds the internal-data panel to ArticoliVVM, reports its height on load and closes through the
 * model. When the licence or fee combo box is about to lose keyboard focus, it stores into the
 * current item an id computed by CercaProduttore from the selected article's Id and the current
 * value.
 */
using Articoli.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliInterno.xaml
    /// </summary>
    public partial class UCArticoliInterno : UserControl
    {
        ArticoliVVM model = null;
        /// <summary>
        /// Builds no visual tree; only the model constructor loads the XAML.
        /// </summary>
        public UCArticoliInterno()
        {
        }
        public UCArticoliInterno(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
        }
#pragma warning disable IDE0060 // Rimuovere il parametro inutilizzato
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
        /// <summary>
        /// PreviewLostKeyboardFocus runs before focus leaves, so the id is updated on every tab or
        /// click away; with no ListaArticoli selected, the stored id stays unchanged.
        /// </summary>
        private void cboCodiceLicenzaduso_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            Model.ListaArticoli codice = cboCodiceLicenzaduso.SelectedItem as Model.ListaArticoli;
            if (codice != null)
                model.ItemCorrente.IdArticoloLicenza = LibreriaMagazzino.VarieMagazzino.CercaProduttore(codice.Id, model.ItemCorrente.IdArticoloLicenza);
        }

        private void cboCodiceCanone_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            Model.ListaArticoli codice = cboCodiceCanone.SelectedItem as Model.ListaArticoli;
            if (codice != null)
                model.ItemCorrente.IdArticoloCanone = LibreriaMagazzino.VarieMagazzino.CercaProduttore(codice.Id, model.ItemCorrente.IdArticoloCanone);
        }
#pragma warning restore IDE0060 // Rimuovere il parametro inutilizzato
    }
}
