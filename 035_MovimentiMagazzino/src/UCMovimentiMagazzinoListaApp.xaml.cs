/*
 * Code-behind for a list of movements where a type selection decides which actions are available.
 * Changing the type reloads the list through the view model and clears the chosen document. It
 * then enables or disables btnEvadi, btnIncassi, btnSpese, cboSottoconto, cboCausale and
 * txtDataIncasso. Other handlers set the swSelezionato flag across ListaMovimentiApp or forward
 * button clicks to the matching MovimentiMagazzinoVVM method. Unlike the import and totals
 * controls, this one does not register itself on the view model.
 */
using Controlli;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    public partial class UCMovimentiMagazzinoListaApp : UserControl
    {
        private MovimentiMagazzinoVVM model = null;

        public UCMovimentiMagazzinoListaApp()
        {
        }

        /// <summary>
        /// The handlers read and write model directly, so they need the control built through this
        /// constructor. The same model is the DataContext the XAML bindings resolve against.
        /// </summary>
        public UCMovimentiMagazzinoListaApp(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageElencoMovimentiApp();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        /// <summary>
        /// Reloads with LeggiMovApp before changing any state, then resets IdDocumentoApp so a
        /// document chosen for the previous type is not kept. The switch on TipoApp then sets the
        /// enabled state of every action control. An unlisted value falls to default, which leaves
        /// the controls as the previous type left them, while IdDocumentoApp stays null.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.LeggiMovApp();
            model.IdDocumentoApp = null;
            switch (model.TipoApp)
            {
                // V, T, S and C share one layout: only btnEvadi is active. IdSottocontoApp and
                // IdCausaleIncasso are cleared so that no earlier value survives while their
                // inputs are disabled.
                case "V":
                    btnEvadi.IsEnabled = true;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    cboCausale.IsEnabled = false;
                    model.IdCausaleIncasso = null;
                    txtDataIncasso.IsEnabled = false;
                    break;
                // R disables every action, so nothing can be run for this type.
                case "R":
                    btnEvadi.IsEnabled = false;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    cboCausale.IsEnabled = false;
                    model.IdCausaleIncasso = null;
                    txtDataIncasso.IsEnabled = false;
                    break;
                case "T":
                    btnEvadi.IsEnabled = true;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    cboCausale.IsEnabled = false;
                    model.IdCausaleIncasso = null;
                    txtDataIncasso.IsEnabled = false;
                    break;
                case "S":
                    btnEvadi.IsEnabled = true;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    cboCausale.IsEnabled = false;
                    model.IdCausaleIncasso = null;
                    txtDataIncasso.IsEnabled = false;
                    break;
                // Besides enabling btnEvadi, this preselects the first entry of
                // ListaDocumentiMagazzino whose TipoDocumento is IMP. If there is no such entry,
                // IdDocumentoApp stays null from the reset above. The lookup runs twice, once to
                // test and once to read Id.
                case "I":
                    btnEvadi.IsEnabled = true;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    cboCausale.IsEnabled = false;
                    model.IdCausaleIncasso = null;
                    if (model.ListaDocumentiMagazzino.FirstOrDefault(x => x.TipoDocumento == "IMP") != null)
                        model.IdDocumentoApp = model.ListaDocumentiMagazzino.FirstOrDefault(x => x.TipoDocumento == "IMP").Id;
                    txtDataIncasso.IsEnabled = false;
                    break;
                // Same as I, but preselects the first document of type ORD.
                case "O":
                    btnEvadi.IsEnabled = true;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    cboCausale.IsEnabled = false;
                    model.IdCausaleIncasso = null;
                    if (model.ListaDocumentiMagazzino.FirstOrDefault(x => x.TipoDocumento == "ORD") != null)
                        model.IdDocumentoApp = model.ListaDocumentiMagazzino.FirstOrDefault(x => x.TipoDocumento == "ORD").Id;
                    txtDataIncasso.IsEnabled = false;
                    break;
                case "C":
                    btnEvadi.IsEnabled = true;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    cboCausale.IsEnabled = false;
                    model.IdCausaleIncasso = null;
                    txtDataIncasso.IsEnabled = false;
                    break;
                // Only btnIncassi is active. The sottoconto is cleared, but cboCausale and
                // IdCausaleIncasso are not touched, so they keep whatever state the previous type
                // left.
                case "IC":
                    btnEvadi.IsEnabled = false;
                    btnIncassi.IsEnabled = true;
                    btnSpese.IsEnabled = false;
                    cboSottoconto.IsEnabled = false;
                    model.IdSottocontoApp = null;
                    txtDataIncasso.IsEnabled = false;
                    break;
                // This is the only type that enables cboSottoconto, cboCausale and txtDataIncasso.
                // It clears neither IdSottocontoApp nor IdCausaleIncasso, so values already set
                // are kept.
                case "SP":
                    btnEvadi.IsEnabled = false;
                    btnIncassi.IsEnabled = false;
                    btnSpese.IsEnabled = true;
                    cboSottoconto.IsEnabled = true;
                    cboCausale.IsEnabled = true;
                    txtDataIncasso.IsEnabled = true;
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Marks every movement as selected. A null list is skipped rather than iterated.
        /// </summary>
        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaMovimentiApp != null)
            {
                foreach (Movimentiapp movimenti in model.ListaMovimentiApp)
                    movimenti.swSelezionato = true;
            }
        }

        /// <summary>
        /// Mirror of SelezionaTutto, clearing swSelezionato on each movement instead of setting it.
        /// </summary>
        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaMovimentiApp != null)
            {
                foreach (Movimentiapp movimenti in model.ListaMovimentiApp)
                    movimenti.swSelezionato = false;
            }
        }

        private void btnEvadi_Click(object sender, RoutedEventArgs e)
        {
            model.EvadiApp();
        }

        private void btnIncassi_Click(object sender, RoutedEventArgs e)
        {
            model.IncassiApp();
        }

        private void btnSpese_Click(object sender, RoutedEventArgs e)
        {
            model.SpeseApp();
        }

        /// <summary>
        /// A right mouse press on btnSpese calls SbloccaSpese. This is separate from the Click
        /// handler above, which runs SpeseApp.
        /// </summary>
        private void btnSpese_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.SbloccaSpese();
        }

        private void btnDistinta_Click(object sender, RoutedEventArgs e)
        {
            model.DistintaIncasso();
        }

        /// <summary>
        /// The document id travels in the button's Tag and must be a boxed int; any other sender or
        /// Tag, including null, makes the click do nothing. Example: a Tag of 42 calls
        /// VisualizzaImgApp(42), while a Tag holding the string "42" is ignored.
        /// </summary>
        private void btnImg_Click(object sender, RoutedEventArgs e)
        {
            if (sender is System.Windows.Controls.Button btn && btn.Tag is int idDocumento)
            {
                model.VisualizzaImgApp(idDocumento);
            }
        }
    }
}
