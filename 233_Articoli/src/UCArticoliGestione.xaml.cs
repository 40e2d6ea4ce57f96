/*
 * Edits the main data of the current article and binds to a shared ArticoliVVM, which also gets a
 * reference back to this view through UCG. On load it reports its height, sets the price decimals,
 * applies the load and unload type rules, decides whether the empties section is shown, and
 * focuses the code box. Its handlers keep dependent fields of ItemCorrente in step with combo
 * choices. Merging, volume calculation and exit are left to the model.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliGestione.xaml
    /// </summary>
    public partial class UCArticoliGestione : UserControl
    {
        #region Variabili_e_Proprietà

        private VVModel.ArticoliVVM model = null;

        #endregion

        #region Costruttori

        public UCArticoliGestione()
        {
        }

        public UCArticoliGestione(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Registers this view on the model so model code can reach it through UCG.
            model.UCG = this;
        }

        #endregion

        #region Init

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // Both price boxes take their decimals from the quantity-decimals setting of
            // DGMagazzino, cast to int. For example, a setting of 3 lets prices be typed with
            // three decimals.
            TxtPrezzoVendita.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliQuantita;
            txtPrezzoAcquisto.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliQuantita;
            // Applies both type rules once for the article shown at load, since the selection
            // handlers only fire on later changes.
            ctrTipoCarico();
            ctrTipoScarico();
            // The empties section is shown only for user module 3 with module 72 active today;
            // otherwise it stays hidden but keeps bridator space.
            if (Libreria.InfoGlobali.ModuloUtente == 3 && Libreria.Varie.controlloattivazionemodulo(72, DateTime.Today) != false)
                model.swVuotiVis = Visibility.Visible;
            else
                model.swVuotiVis = Visibility.Hidden;

            int i = model.ListaArticoli.Count();
            model.UCImmagine();
            txtCodice.Focus();
        }

        #endregion

        #region Click

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }


        private void cmbtipocarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoCarico();
        }

        /// <summary>
        /// Load type "P" forces the load coefficient to 0 and switches bridator input off; any other
        /// type switches it back on without restoring the old value. Nothing happens while no
        /// article is current.
        /// </summary>
        private void ctrTipoCarico()
        {
            if (model.ItemCorrente != null)
            {
                if (model.ItemCorrente.TipoCarico == "P")
                {
                    model.ItemCorrente.CoefficienteCarico = 0;
                    model.swTipoCarico = false;
                }
                else model.swTipoCarico = true;
            }
        }

        private void cmbTipoScarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoScarico();
        }

        /// <summary>
        /// Same rule for the unload side: type "P" zeroes the unload coefficient and switches bridator
        /// input off.
        /// </summary>
        private void ctrTipoScarico()
        {
            if (model.ItemCorrente != null)
            {
                if (model.ItemCorrente.TipoScarico == "P")
                {
                    model.ItemCorrente.CoefficienteScarico = 0;
                    model.swTipoScarico = false;
                }
                else model.swTipoScarico = true;
            }
        }

        private void cboCodicevuoto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // When an item is selected, CercaProduttore gets the selected row's Id and the current
            // value, and its result is stored in IdCodiceArticoloVuoto. With nothing selected, the
            // stored id is left as it is.
            if (cboCodicevuoto.SelectedItem is Model.ListaArticoli riga)
                model.ItemCorrente.IdCodiceArticoloVuoto = LibreriaMagazzino.VarieMagazzino.CercaProduttore(riga.Id, model.ItemCorrente.IdCodiceArticoloVuoto);
        }

        private void cboarticolofattdiff_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Same step for IdArticoloFatturaDifferita, driven by the selection in
            // cboarticolofattdiff.
            if (cboarticolofattdiff.SelectedItem is Model.ListaArticoli riga)
                model.ItemCorrente.IdArticoloFatturaDifferita = LibreriaMagazzino.VarieMagazzino.CercaProduttore(riga.Id, model.ItemCorrente.IdArticoloFatturaDifferita);
        }
        private void cboProduttori_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
                // Looks up IdProduttore in ListaProduttori and copies that entry's Codice. First
                // throws if no entry has that id. A null id clears Produttore to an empty string.
                if (model.ItemCorrente.IdProduttore != null)
                model.ItemCorrente.Produttore = model.ListaProduttori.First(x => x.Id == model.ItemCorrente.IdProduttore).Codice;
            else
                model.ItemCorrente.Produttore = string.Empty;
        }
        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            // The page is left only after Accorpa returns without throwing.
            model.Accorpa();
            model.EsciPageGestione();
        }

        private void txtDescrizione_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ctrDescrizione();
        }

        private void TextBox_KeyDown(object sender, KeyEventArgs e)
        {
            // Only F2 starts the volume calculation; other keys are ignored here.
            if (e.Key == Key.F2)
                model.CalcoloVolume();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Mode "V" enables the expiry-months box and focuses it. Any other mode sets
            // MesiScadenzaVendita to null, disables the box and moves focus to cmbMatricola, so no
            // month count is kept for an article without that mode.
            if (model.ItemCorrente.GestioneScadenze == "V")
            {
                txtMesiScadenza.IsEnabled = true;
                txtMesiScadenza.Focus();
            }
            else
            {
                model.ItemCorrente.MesiScadenzaVendita = null;
                txtMesiScadenza.IsEnabled = false;
                cmbMatricola.Focus();
            }
        }
        #endregion
    }
}
