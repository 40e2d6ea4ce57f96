/*
 * Code-behind of the promotion management form. It registers itself on the shared view model as
 * UCPG so the model can move focus to its controls. When focus leaves each detail combo, it copies
 * the selected id into DettaglioCorrente and flips the sw flag of the paired field. When a choice
 * changes the pair's state, focus jumps to the next usable field. Holding Shift skips this for
 * three of the four combos, so tabbing backward leaves the line as it is.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using Promozioni;
using LibreriaMagazzino;

namespace Promozioni
{
    /// <summary>
    /// Logica di interazione per UCPromozioniGestione.xaml
    /// </summary>
    public partial class UCPromozioniGestione : UserControl
    {
        private Promozioni.VVModel.PromozioniVVM model = null;

        public UCPromozioniGestione(Promozioni.VVModel.PromozioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            // Replaces the placeholder control the model builds on its own, so AggiungiDettaglio
            // focuses the combo on this visible form.
            model.UCPG = this;
        }

        /// <summary>
        /// Skips InitializeComponent, so its named controls are never created; the view model only
        /// uses it as the initial UCPG value until the real form registers.
        /// </summary>
        public UCPromozioniGestione()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstPromozioniDettaglio_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstPromozioniDettaglio.SelectedItem == null) return;
            // To edit an existing line, every flag is first turned on, and then the pairs are
            // narrowed below according to the ids the line already holds.
            model.NuovoItem = false;
            model.swDettaglio = true;
            model.swDettaglioListino = true;
            model.swDettaglioClifor = true;
            model.swDettaglioArticolo = true;
            model.swDettaglioGruppo = true;

            // DettaglioCorrente is set from Clone() of the selected row rather than the row
            // itself; a save reloads ListaDettaglio from the provider anyway.
            model.DettaglioCorrente = ((Promozioni.Model.Promozioniarticoli)lstPromozioniDettaglio.SelectedItem).Clone() as Promozioni.Model.Promozioniarticoli;
            // Customer and price list exclude each other, as do article and product group; a
            // filled one disables bridator partner.
            if (model.DettaglioCorrente.IdCliente != null) model.swDettaglioListino = false;
            if (model.DettaglioCorrente.IdListinoVendita != null) model.swDettaglioClifor = false;
            if (model.DettaglioCorrente.IdArticolo != null) model.swDettaglioGruppo = false;
            if (model.DettaglioCorrente.IdGruppoMerceologico != null) model.swDettaglioArticolo = false;

        }

        /// <summary>
        /// Runs before focus leaves the customer combo. For example, with the price list enabled,
        /// picking a customer disables it and sends focus to the article combo, while clearing the
        /// customer re-enables the price list and moves there. When the flag already matches, focus
        /// moves on normally.
        /// </summary>
        private void cboClientePromo_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            GestioneAnagrafica.Model.ClientiFornitori cf = cboClientePromo.SelectedItem as GestioneAnagrafica.Model.ClientiFornitori;
            // An empty or unmatched selection clears the id, which re-enables the price list
            // below.
            if (cf != null) model.DettaglioCorrente.IdCliente = cf.Id;
            else model.DettaglioCorrente.IdCliente = null;

            if (model.DettaglioCorrente.IdCliente == null)
            {
                if (!model.swDettaglioListino)
                {
                    model.swDettaglioListino = true;
                    cboListinoPromo.Focus();
                    return;
                }
            }
            else
            {
                if (model.swDettaglioListino)
                {
                    model.swDettaglioListino = false;
                    cboArticoloPromo.Focus();
                    return;
                }
            }
        }

        private void cboListinoPromo_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // With Shift held while leaving, as in Shift+Tab going back, the id and flags stay
            // untouched.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            Promozioni.Model.Listinovendita cf = cboListinoPromo.SelectedItem as Promozioni.Model.Listinovendita;
            if (cf != null) model.DettaglioCorrente.IdListinoVendita = cf.Id;
            else model.DettaglioCorrente.IdListinoVendita = null;
            // Unlike the customer combo, this one only flips the customer flag and lets focus move
            // on as usual.
            if (model.DettaglioCorrente.IdListinoVendita != null) model.swDettaglioClifor = false;
            else model.swDettaglioClifor = true;
        }

        private void cboArticoloPromo_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            Promozioni.Model.Articoli cf = cboArticoloPromo.SelectedItem as Promozioni.Model.Articoli;
            // The chosen article id and the current one both go through CercaProduttore, and bridator
            // result is what gets stored.
            if (cf != null) model.DettaglioCorrente.IdArticolo = VarieMagazzino.CercaProduttore(cf.Id, model.DettaglioCorrente.IdArticolo);
            else model.DettaglioCorrente.IdArticolo = null;
            // This follows the customer combo's pattern. A change of state flips the group flag
            // and moves focus, to the group combo when the article is cleared or to the price box
            // when it is set.
            if (model.DettaglioCorrente.IdArticolo == null)
            {
                if (!model.swDettaglioGruppo)
                {
                    model.swDettaglioGruppo = true;
                    cboGruppoPromo.Focus();
                    return;
                }
            }
            else
            {
                if (model.swDettaglioGruppo)
                {
                    model.swDettaglioGruppo = false;
                    txtPrezzo.Focus();
                    return;
                }
            }
        }

        private void cboGruppoPromo_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            Promozioni.Model.GruppiMerceologici cf = cboGruppoPromo.SelectedItem as Promozioni.Model.GruppiMerceologici;
            if (cf != null) model.DettaglioCorrente.IdGruppoMerceologico = cf.Id;
            else model.DettaglioCorrente.IdGruppoMerceologico = null;
            // A chosen group disables the article, and clearing the group enables it again, with
            // no change of focus.
            if (model.DettaglioCorrente.IdGruppoMerceologico != null) model.swDettaglioArticolo = false;
            else model.swDettaglioArticolo = true;
        }

        private void btnNuovoR_Click(object sender, RoutedEventArgs e)
        {
            // Starts a blank detail line tied to the current promotion.
            model.AggiungiDettaglio();
        }

        private void btnRicercaBarcode_Click(object sender, RoutedEventArgs e)
        {
            // Opens the barcode prompt; a match sets the article of the current line.
            model.RicercaBarcode();
        }
    }
}
