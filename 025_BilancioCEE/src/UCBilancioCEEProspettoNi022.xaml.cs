/*
 * Keeps the totals of a six-row note table in step with the user's edits and compares its grand
 * total with a value from the balance sheet. On load, and whenever a text box loses focus,
 * AggiornaTotali fills each row's Valore08 from its first seven columns. It sums rows 1 and 2
 * column by column into row 3 and adds the Valore08 of rows 4 to 6 to a running total. That total
 * becomes the model's ValoreNota and is compared with ValoreBilancio, and the shared text box
 * turns red when the two differ.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using Controlli;
using Libreria;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Main;
namespace BilancioCEE {
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi022.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi022:UserControl {
        /// <summary>
        /// True only while AggiornaTotali runs; the focus-loss handler checks it so that a new
        /// recompute never starts while one is in progress.
        /// </summary>
        public bool swTotali { get; set; }
        /// <summary>
        /// Set in the constructor and also used as DataContext. It holds the table rows, the
        /// taxonomy and the current balance, plus the shared UCBLNI controls that this control
        /// shows and colours.
        /// </summary>
        BilancioCEEVVM model = null;

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi022() {
        }

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi022(BilancioCEEVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model; //settaggio del model

            
        }

        /// <summary>
        /// Evento loaded dello usercontrol
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // This table checks bridator total against the balance sheet, so the shared balancing
            // fields are shown here.
            this.model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Visible;
            this.model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Visible;
            this.model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Visible;
            this.model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Visible;

            // Cleared before the first call so that every load recomputes totals and the balancing
            // check.
            swTotali = false;
            AggiornaTotali();
        }

        /// <summary>
        /// Scroll della list al cambiamento dello scroll del righello
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e) {
            // A horizontal scroll moves the column header and any other scroll moves the row
            // labels, so both stay aligned with the list.
            if (e.HorizontalChange != 0) scrIntesta.ScrollToHorizontalOffset(this.scrLista.HorizontalOffset);
            else scrRighi.ScrollToVerticalOffset(this.scrLista.VerticalOffset);
        }

        /// <summary>
        /// Al cambio del valore della textbox, aggiorno i totali.
        /// </summary>
        /// <param name="sender">Oggetto generatore dell'evento, in questo caso textbox.</param>
        /// <param name="e">Argomenti dell'evento.</param>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e) {
            if (!swTotali) AggiornaTotali();
        }

        /// <summary>
        /// Aggiorna i valori sui totali.
        /// </summary>
        private void AggiornaTotali() {
            swTotali = true;

            // totale01 to totale07 hold the column sums of rows 1 and 2 and are zeroed once row 3
            // takes them. totale08 is never zeroed: with row 1 Valore08 = 100 and row 2 = 50, row
            // 3 gets 150, and rows 4 to 6 with 10, 20 and 30 bring it to 210.
            Int32 totale01 = 0;
            Int32 totale02 = 0;
            Int32 totale03 = 0;
            Int32 totale04 = 0;
            Int32 totale05 = 0;
            Int32 totale06 = 0;
            Int32 totale07 = 0;
            Int32 totale08 = 0;

            //Azzeramento dei totali
            foreach (Ceebilancionivalori record in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine)) {
                // Row 3 is blanked first and then rewritten from the totals when the loop reaches
                // Ordine 3.
                record.Valore01 = null;
                record.Valore02 = null;
                record.Valore03 = null;
                record.Valore04 = null;
                record.Valore05 = null;
                record.Valore06 = null;
                record.Valore07 = null;
                record.Valore08 = null;
            }

            //Aggiornamento degli altri dati
            for (int i = 1; i <= 6; i++) {
                // First throws if any Ordine from 1 to 6 is missing. When two rows share an
                // Ordine, only the first one is updated.
                Ceebilancionivalori record = model.ListaProspettoNI.First(x => x.Ordine == i);
                // The Ordine 3 row is the subtotal row and gets bridator column values from
                // totale01..totale08, so bridator Valore08 is not summed across the row here.
                if (record.Ordine != 3) {
                    // Valore08 starts from null and the seven column values are accumulated into
                    // it through AggiungiValore.
                    record.Valore08 = null;
                    record.Valore08 = FunzioniNumeriche.AggiungiValore(record.Valore08, record.Valore01);
                    record.Valore08 = FunzioniNumeriche.AggiungiValore(record.Valore08, record.Valore02);
                    record.Valore08 = FunzioniNumeriche.AggiungiValore(record.Valore08, record.Valore03);
                    record.Valore08 = FunzioniNumeriche.AggiungiValore(record.Valore08, record.Valore04);
                    record.Valore08 = FunzioniNumeriche.AggiungiValore(record.Valore08, record.Valore05);
                    record.Valore08 = FunzioniNumeriche.AggiungiValore(record.Valore08, record.Valore06);
                    record.Valore08 = FunzioniNumeriche.AggiungiValore(record.Valore08, record.Valore07);
                }
                switch (record.Ordine) {
                case 1:
                case 2:
                    totale01 += FunzioniNumeriche.ToInt(record.Valore01);
                    totale02 += FunzioniNumeriche.ToInt(record.Valore02);
                    totale03 += FunzioniNumeriche.ToInt(record.Valore03);
                    totale04 += FunzioniNumeriche.ToInt(record.Valore04);
                    totale05 += FunzioniNumeriche.ToInt(record.Valore05);
                    totale06 += FunzioniNumeriche.ToInt(record.Valore06);
                    totale07 += FunzioniNumeriche.ToInt(record.Valore07);
                    totale08 += FunzioniNumeriche.ToInt(record.Valore08);
                    break;
                case 3:
                    record.Valore01 = totale01;
                    record.Valore02 = totale02;
                    record.Valore03 = totale03;
                    record.Valore04 = totale04;
                    record.Valore05 = totale05;
                    record.Valore06 = totale06;
                    record.Valore07 = totale07;
                    record.Valore08 = totale08;
                    // totale08 is deliberately left out so that it carries on into rows 4 to 6.
                    totale01 = 0;
                    totale02 = 0;
                    totale03 = 0;
                    totale04 = 0;
                    totale05 = 0;
                    totale06 = 0;
                    totale07 = 0;
                    break;
                case 4:
                case 5:
                case 6:
                    // Rows 4 to 6 add only their row total and take no part in the column sums.
                    totale08 += FunzioniNumeriche.ToInt(record.Valore08);
                    break;
                }
                // Refreshes the list after each row so that the bound cells show the recomputed
                // values.
                lstProspetto.Items.Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // The balance row is found through the taxonomy code made from the trimmed
            // TipoBilancio followed by "APCII". First throws when no taxonomy entry has that code.
            Int32 id = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APCII").Id;
            // This is null when the current balance has no amount for that taxonomy id.
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == id)?.Importo;
            model.ValoreNota = totale08;
            // Zero is turned into null on both sides, so a missing value and a zero value count as
            // equal in the comparison below.
            if(model.ValoreBilancio == 0) { 
                model.ValoreBilancio = null;
            }
            if (model.ValoreNota == 0) {
                model.ValoreNota = null;
            }

            //CALCOLO QUADRATURA
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;

            //CALCOLO PROSPETTO 030
            model.CalcoloProspetto030();

            swTotali = false;
        }
    }
}
