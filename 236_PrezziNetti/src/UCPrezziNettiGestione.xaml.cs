/*
 * Code-behind for the editing page of one net price list, bound to the shared PrezziNettiVVM and
 * registered on it as UCPNG. On load it places a client or supplier sub-panel according to
 * TipoListinoNetto. Its handlers pass selected articles and quantity bands to the model by Id and
 * use focus events to drive the article, size, surcharge and band price fields, leaving loading
 * and saving to the model.
 */
using Controlli;
using Libreria;
using LibreriaMagazzino;
using PrezziNetti.Model;
using PrezziNetti.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace PrezziNetti
{
    /// <summary>
    /// Logica di interazione per UCPrezziNettiGestione.xaml
    /// </summary>
    public partial class UCPrezziNettiGestione : UserControl
    {
        PrezziNettiVVM model = null;

        public UCPrezziNettiGestione()
        {
        }

        public UCPrezziNettiGestione(PrezziNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCPNG = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The label printing button stays visible only when LicenzaUso equals this exact
            // value.
            if (InfoGlobali.LicenzaUso != "919") btnStampaEtichette.Visibility = Visibility.Hidden;
            // Only "C" and "F" swap in a sub-panel; any other type leaves grdTipoListino as it is.
            switch (model.TipoListinoNetto)
            {
                case "C":
                    UCPrezziNettiGestioneClienti ucc = new UCPrezziNettiGestioneClienti(model);
                    grdTipoListino.Children.Clear();
                    grdTipoListino.Children.Add(ucc);
                    break;

                case "F":
                    UCPrezziNettiGestioneFornitori ucf = new UCPrezziNettiGestioneFornitori(model);
                    grdTipoListino.Children.Clear();
                    grdTipoListino.Children.Add(ucf);
                    // ListaFornitori must contain the current item's IdFornitore, because First
                    // requires a match.
                    model.Fornitore = model.ListaFornitori.First(x => x.Id == model.ItemCorrente.IdFornitore);
                    break;
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstArticoli_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (lstArticoli.SelectedItem != null) model.ModificaArticolo((((Prezzinettiarticoli)lstArticoli.SelectedItem).Clone() as Prezzinettiarticoli).Id);
        }

        private void cboarticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtTaglie.IsEnabled = true;
        }

        private void cboarticolo_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            Articoli articolo = cboarticolo.SelectedItem as Articoli;
            // IdArticolo is replaced by what CercaProduttore returns for the chosen article and
            // the current IdArticolo; with no article chosen it is left unchanged.
            if (articolo != null) model.ItemCorrenteArticolo.IdArticolo = (int)VarieMagazzino.CercaProduttore(articolo.Id, model.ItemCorrenteArticolo.IdArticolo);
        }

        /// <summary>
        /// The size box is enabled while the article combo has focus and disabled here again once
        /// the size and colour tables are loaded.
        /// </summary>
        private void AbilitaTaglie(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.ItemCorrenteArticolo.Articolo != null) model.CaricaTabelleTaglieColori(model.ItemCorrenteArticolo.Articolo);
            txtTaglie.IsEnabled = false;
            // Focus moves on to the size combo only when the size and colour section is not
            // hidden.
            if (model.swTaglieColori != Visibility.Hidden) cmbTaglia.Focus();
        }

        private void cmbTaglia_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Sizes are loaded only when the article has a size group.
            if (model.ItemCorrenteArticolo.IdRaggruppamentoTaglie.HasValue)
                model.CaricaTaglie(model.ItemCorrenteArticolo.IdRaggruppamentoTaglie.Value);
        }

        /// <summary>
        /// With no surcharge the surcharge size is cleared and bridator combo disabled, so a size never
        /// remains without an amount.
        /// </summary>
        private void txtSovrapprezzo_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!model.ItemCorrenteArticolo.tcSovraprezzo.HasValue)
            {
                cmbSovraTaglia.IsEnabled = false;
                model.ItemCorrenteArticolo.tcTagliaSovrapprezzo = null;
            }
            else
                cmbSovraTaglia.IsEnabled = true;
        }

        private void lstScaglioni_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (lstScaglioni.SelectedItem != null) model.ModificaScaglione((((Prezzinettiscaglioni)lstScaglioni.SelectedItem).Clone() as Prezzinettiscaglioni).Id);
        }

        private void txtPrzScaglione_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Handling the preview event cancels the focus change, so the user cannot leave the
            // band price while it is null or zero.
            if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrenteScaglione.PrezzoScaglione)) e.Handled = true;
        }

        private void txtPrzScaglione_LostFocus(object sender, RoutedEventArgs e)
        {
            // Runs only after focus has actually left, which the preview handler allows only once
            // the price is non-zero.
            model.AggiornaScaglione();
        }

        private void cboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            // A selection that is not an Articoli is stored as null before the search starts.
            model.ArticoloRicerca = cboRicerca.SelectedItem as Articoli;
            model.RicercaArticolo();
        }

        private void btnArrotondamento_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloArrotodamento();
        }
    }
}
