/*
 * Keeps the nine-column schedule's totals consistent while the user edits it, recomputing rows
 * with Ordine 1 to 6 in the model's ListaProspettoNI once on load and again whenever a text box
 * loses focus. Rows 1, 2, 4, 5 and 6 get a horizontal total in Valore09, row 3 receives the column
 * sums of rows 1 and 2, and a running total of Valore09 becomes the note value that is checked
 * against a balance amount. The control shares the model's UCBLNI summary fields, making them
 * visible on load and colouring the note box. swTotali stops a recalculation from starting while
 * one is already running.
 */
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using BilancioCEE.Model;
using BilancioCEE.VVModel;

using static BilancioCEE.VVModel.BilancioCEEVVM;
using Libreria;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi081.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi081 : UserControl
    {
        /// <summary>
        /// Shared view model, also used as DataContext; it owns the rows, the UCBLNI summary
        /// controls and the totals, so every handler here relies on the two-argument constructor
        /// having set it.
        /// </summary>
        private BilancioCEEVVM model = null;

        /// <summary>
        /// True while AggiornaTotali runs; the focus handler checks it so a focus change raised
        /// during the recalculation does not start a nested one.
        /// </summary>
        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi081()
        {
        }

        public UCBilancioCEEProspettoNi081(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The summary fields live on the shared UCBLNI control; this schedule uses them, so it
            // makes them visible, while UCBilancioCEEProspettoNi082 hides them on its own load.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
            // The guard is cleared before the first recalculation, so the totals and the balance
            // check are ready as soon as the schedule appears.
            swTotali = false;
            AggiornaTotali();
        }

        /// <summary>
        /// Keeps the header and the row labels aligned with the data grid: a horizontal move
        /// scrolls scrIntesta, and any other change scrolls scrRighi vertically, so an event
        /// carrying both changes only updates the header.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        /// <summary>
        /// Leaving a text box commits an edit, so it triggers a full recalculation unless one is
        /// already in progress.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            // Set first so that focus changes during the update do not restart it; it is cleared
            // again at the end.
            swTotali = true;
            int menoRivalutazioneCespiti = 0;
            int menoDismissioneCespiti = 0;
            int menoAmmortamenti = 0;
            int menoSvalutazioni = 0;
            int menoCrediti = 0;
            int menoDismissioneRiduzioneImmobilizzazioni = 0;
            int menoDismissioneRimanenzeAttivo = 0;
            int menoVariazioneFondoTrattamentoFineRapporto = 0;
            int menoAltreVariazioni = 0;

            // Empties row 3's nine values; the loop below rewrites them from the running sums of
            // rows 1 and 2.
            foreach (BilancioCEE.Model.Ceebilancionivalori ls in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                ls.Valore01 = null;
                ls.Valore02 = null;
                ls.Valore03 = null;
                ls.Valore04 = null;
                ls.Valore05 = null;
                ls.Valore06 = null;
                ls.Valore07 = null;
                ls.Valore08 = null;
                ls.Valore09 = null;
            }
            //Tolgo i valori nelle righe tipo 3

            for (int i = 1; i <= 6; i++)
            {
                // Rows are handled in Ordine order 1 to 6, which the running sums depend on; First
                // throws InvalidOperationException if any of these six rows is missing.
                BilancioCEE.Model.Ceebilancionivalori l = model.ListaProspettoNI.First(x => x.Ordine == i);
                //Righe diverse dal tipo 3 - vanno calcolati i valori in orizzontale
                if (l.Ordine != 3)
                {
                    // Reset before adding, so the horizontal total is never added on top of bridator
                    // previous value.
                    l.Valore09 = null;
                    // Valore09 is built up column by column through AggiungiValore, starting from
                    // the null set just above.
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore01);
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore02);
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore03);
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore04);
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore05);
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore06);
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore07);
                    l.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(l.Valore09, l.Valore08);
                }

                switch (l.Ordine)
                {
                    // Rows 1 and 2 feed the per-column sums. For example, Valore01 of 100 in row 1
                    // and 50 in row 2 gives 150 in row 3.
                    case 1:
                    case 2:
                        //Riga di tipo 1 e 2
                        //Distinguo il valore del totale in orizzontale
                        menoRivalutazioneCespiti +=  FunzioniNumeriche.ToInt(l.Valore01);
                        menoDismissioneCespiti +=    FunzioniNumeriche.ToInt(l.Valore02);
                        menoAmmortamenti +=          FunzioniNumeriche.ToInt(l.Valore03);
                        menoSvalutazioni +=          FunzioniNumeriche.ToInt(l.Valore04);
                        menoCrediti +=               FunzioniNumeriche.ToInt(l.Valore05);
                        menoDismissioneRiduzioneImmobilizzazioni += FunzioniNumeriche.ToInt(l.Valore06);
                        menoDismissioneRimanenzeAttivo += FunzioniNumeriche.ToInt(l.Valore07);
                        menoVariazioneFondoTrattamentoFineRapporto += FunzioniNumeriche.ToInt(l.Valore08);
                        // Valore09 here is the horizontal total just computed, so this counter
                        // collects the grand total of rows 1 and 2.
                        menoAltreVariazioni += FunzioniNumeriche.ToInt(l.Valore09);
                        break;
                    case 3:
                        //Righe di tipo 3
                        l.Valore01 = menoRivalutazioneCespiti;
                        l.Valore02 = menoDismissioneCespiti;
                        l.Valore03 = menoAmmortamenti;
                        l.Valore04 = menoSvalutazioni;
                        l.Valore05 = menoCrediti;
                        l.Valore06 = menoDismissioneRiduzioneImmobilizzazioni;
                        l.Valore07 = menoDismissioneRimanenzeAttivo;
                        l.Valore08 = menoVariazioneFondoTrattamentoFineRapporto;
                        l.Valore09 = menoAltreVariazioni;

                        // Only the eight column counters restart. menoAltreVariazioni is left
                        // alone, so after row 3 it keeps the total of rows 1 and 2 and goes on to
                        // add rows 4 to 6.
                        menoRivalutazioneCespiti = 0;
                        menoDismissioneCespiti = 0;
                        menoAmmortamenti = 0;
                        menoSvalutazioni = 0;
                        menoCrediti = 0;
                        menoDismissioneRiduzioneImmobilizzazioni = 0;
                        menoDismissioneRimanenzeAttivo = 0;
                        menoVariazioneFondoTrattamentoFineRapporto = 0;
                        break;
                    // Rows 4 to 6 only add their horizontal total. For example, 150 from rows 1
                    // and 2, then 20, 30 and 0 from rows 4 to 6, ends with a note value of 200.
                    case 4:
                    case 5:
                    case 6:
                        //Righe di tipo 4, 5 e 6
                        menoAltreVariazioni += FunzioniNumeriche.ToInt(l.Valore09);
                        break;
                }

                // Values are changed in place on the row objects, so the list is refreshed to
                // redraw them; this runs after each of the six rows.
                lstProspetto.Items.Refresh();
            }

            //TOTALE BILANCIO E NOTA
            model.ValoreBilancio = null;
            model.ValoreNota = null;
            // The balance amount comes from the taxonomy entry whose code is the trimmed
            // TipoBilancio followed by APCII. First throws if the taxonomy lacks that entry, while
            // a missing value in the current balance leaves ValoreBilancio null.
            int idx = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APCII").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idx)?.Importo;
            model.ValoreNota = menoAltreVariazioni;

            // Zero is mapped to null on both sides because a null nullable does not compare equal
            // to 0; this way an absent amount and a zero amount count as matching.
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;
            if (model.ValoreNota == 0)
                model.ValoreNota = null;

            // The note box turns red whenever the schedule's total differs from the balance
            // amount, and white when they agree, including when both are null.
            if (model.ValoreBilancio == model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.White;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;


            // The model's CalcoloProspetto030 runs only after the rows, the note value and the
            // balance value are all updated.
            model.CalcoloProspetto030();

            swTotali = false;
        }
    }
}
