/*
 * Computes a three-row table with four columns and checks its grand total against a figure stored
 * in the balance sheet. Rows 1 and 2 each get a row total in Valore04. Row 3 collects the column
 * sums. The column-4 sum becomes the model's ValoreNota, which is compared with ValoreBilancio
 * read from the current balance sheet, and a mismatch paints txtValoreNota red. AggiornaTotali
 * runs on load and whenever a text box loses focus, and swTotali keeps it from re-entering itself.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi029 : UserControl
    {

        /// <summary>
        /// Variable to track if the Calc method is running
        /// </summary>
        public bool swTotali { get; set; }



        #region "Variabili globali"

        /// <summary>
        /// Shared view-model, also the DataContext, so the bindings and this code read and write
        /// the same rows.
        /// </summary>
        private BilancioCEEVVM model = null;

        #endregion


        #region "Inizializzazioni"

        /// <summary>
        /// Builds no XAML content and leaves model null; the handlers below all use model.
        /// </summary>
        public UCBilancioCEEProspettoNi029()
        {
        }

        /// <summary>
        /// Questo costruttore viene chiamato dalla maschera contenitore
        /// </summary>
        /// <param name="model">Modello della maschera</param>
        public UCBilancioCEEProspettoNi029(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            // Bindings resolve against the same object whose rows AggiornaTotali rewrites.
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // UCBLNI is the shared host control; pages 030 to 033 hide these four fields on load,
            // so this page turns them back on.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;



            // The guard is cleared first so the initial calculation is not skipped.
            swTotali = false;
            AggiornaTotali();
        }

        #endregion

        /// <summary>
        /// Event handler to allow scroll the Grid header synchronized with the body
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Not for Horizontal scroll
            if (e.HorizontalChange == 0)
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
            else
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }

        #region Calc Totale
        /// <summary>
        /// Any text box in the table losing focus triggers a full recalculation.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Focus losses raised while a pass is already running are ignored, so no nested pass
            // starts.
            if (!swTotali)
                AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            // Set for the whole pass and cleared at the end.
            swTotali = true;

            // Running column sums over rows 1 and 2.
            int totColonna1 = 0;
            int totColonna2 = 0;
            int totColonna3 = 0;
            int totColonna4 = 0;


            // Blanks the totals row (Ordine 3) before the pass refills it.
            foreach (Ceebilancionivalori item in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                item.Valore01 = null;
                item.Valore02 = null;
                item.Valore03 = null;
                item.Valore04 = null;
            }


            // Row order matters: rows 1 and 2 must be summed before row 3 receives the totals.
            for (int i = 1; i <= 3; i++)
            {
                // First throws if no row has this Ordine, so rows 1 to 3 must exist.
                var e = model.ListaProspettoNI.First(x => x.Ordine == i);

                // Secondo livello HARDCODED

                if (e.Ordine != 3)
                {
                    // Reset before summing so the row total is rebuilt from Valore01 to Valore03
                    // and does not add onto bridator previous value.
                    e.Valore04 = null;

                    // Builds the row total in column 4 from columns 1 to 3.
                    e.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore04, e.Valore01);
                    e.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore04, e.Valore02);
                    e.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore04, e.Valore03);
                }

                // For example, if row 1 Valore01 is 5 and row 2 Valore01 is 7 as read by ToInt,
                // row 3 Valore01 becomes 12.
                switch (e.Ordine)
                {
                    case 1:
                    case 2:
                        totColonna1 += Libreria.FunzioniNumeriche.ToInt(e.Valore01);
                        totColonna2 += Libreria.FunzioniNumeriche.ToInt(e.Valore02);
                        totColonna3 += Libreria.FunzioniNumeriche.ToInt(e.Valore03);
                        totColonna4 += Libreria.FunzioniNumeriche.ToInt(e.Valore04);

                        break;
                    case 3:
                        e.Valore01 = totColonna1;
                        e.Valore02 = totColonna2;
                        e.Valore03 = totColonna3;
                        e.Valore04 = totColonna4;

                        // Column 4 is not reset, because bridator sum is read after the loop as the
                        // figure for the note.
                        totColonna1 = 0;
                        totColonna2 = 0;
                        totColonna3 = 0;

                        break;
                }


                // The list redraws after each row so the edited totals show.
                lstProspetto.Items.Refresh();
            }

            // Aggiorno bilancio visualizzato

            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // The lookup key is the trimmed TipoBilancio followed by "APD"; First throws if no
            // taxonomy entry matches.
            int tipologiaBilancio = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APD").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == tipologiaBilancio).Importo;


            // totColonna4 still holds the column-4 sum because case 3 leaves it unreset.
            model.ValoreNota = totColonna4;

            // Normalizzo per anomalia grafica
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;

            // A zero becomes null on both sides, so an empty value and a zero value compare as
            // equal below.
            if (model.ValoreNota == 0)
                model.ValoreNota = null;

            // Nullable comparison: two nulls count as balanced, while a null against a number does
            // not.
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;

            // Runs only after this page's totals and note value are set.
            model.CalcoloProspetto030();


            // Re-enables recalculation on the next focus loss.
            swTotali = false;
        }



        #endregion
    }
}
