/*
 * Edit panel for one causale, bound to the view model it receives. It registers itself with that
 * model as its GestionePanel and puts focus on the code field once loaded. Combo-box changes, loss
 * of focus and button clicks are forwarded to view model methods.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Causalicontabili.VVModel;
using Libreria;
using Causalicontabili.Model;

namespace Causalicontabili
{
    /// <summary>
    /// Logica di interazione per UCCausalicontabiliGestione.xaml
    /// </summary>
    public partial class UCCausalicontabiliGestione : UserControl
    {
        CausalicontabiliVVM model = null;
        /// <summary>
        /// This constructor skips InitializeComponent, so bridator named controls stay null and Loaded
        /// would fail on txtCodice.
        /// </summary>
        public UCCausalicontabiliGestione() {; }

        /// <summary>
        /// Only this constructor connects the panel to a view model, so the handlers below need it
        /// to have been used.
        /// </summary>
        public UCCausalicontabiliGestione(CausalicontabiliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Registers this control with the view model as bridator edit panel.
            model.GestionePanel = this;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The cursor is placed in the code field as soon as the panel appears.
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmDescrizione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.TipoDescrizione();
        }

        private void cmbDescrzioneRigo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.TipoDescrizioneRigo();
        }

        /// <summary>
        /// The sezionale IVA check runs when the field loses keyboard focus, not on every
        /// keystroke.
        /// </summary>
        private void txtSezionaleIVA_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.ctrSezionaleIva();
        }

        /// <summary>
        /// Choosing a different IVA register reruns the model type check.
        /// </summary>
        private void cmbRegistroIVA_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            model.ctrTipoModello();
        }

        private void btnModello_Click(object sender, RoutedEventArgs e)
        {
            // The modello is recalled only when the current item has a nonzero IdModellicontabili,
            // so with no modello chosen the click does nothing.
            if (model.ItemCorrente.IdModellicontabili != 0)
                model.RichiamoModello();
        }

        private void btnSezionale_Click(object sender, RoutedEventArgs e)
        {
            // When SezionaleIVA is null or zero the click is ignored, so the sezionale is recalled
            // only when a value is set.
            if(!model.ItemCorrente.SezionaleIVA.IsNullOrZero())
                model.RichiamoSezionale();
        }

        private void btnSezionaleCEE_Click(object sender, RoutedEventArgs e)
        {
            // Same guard as above, applied to SezionaleIVACEE before the CEE sezionale is
            // recalled.
            if (!model.ItemCorrente.SezionaleIVACEE.IsNullOrZero())
                model.RichiamoSezionaleCEE();
        }
    }
}
