/*
 * Code-behind for the prospectus grid whose rows are totalled and checked against the balance
 * sheet. On load it shows the quadrature controls on model.UCBLNI and runs AggiornaTotali, which
 * runs again whenever a cell text box loses focus unless swTotali shows a pass is under way.
 * AggiornaTotali fills the row totals of the rows with Ordine 1 and 2, writes their column sums
 * into the Ordine 3 row, compares the grand total with the balance value and then calls
 * CalcoloProspetto030 on the model.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi021.xaml
    /// </summary>

    public partial class UCBilancioCEEProspettoNi021 : UserControl
    {
        /// <summary>
        /// True while AggiornaTotali is running, so focus-loss events raised during that time do
        /// not start a second pass.
        /// </summary>
        public Boolean swTotali { get; set; } = false;

        BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi021()
        {

        }

        /// <summary>
        /// ListaProspettoNI, ListaTassonomia, TipoBilancio and BilancioCorrente are all read from
        /// this model during the recalculation.
        /// </summary>
        public UCBilancioCEEProspettoNi021(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Unlike the other prospectus views, this one makes the quadrature labels and the
            // balance and note boxes visible, because AggiornaTotali fills and colours them.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;

            // AggiornaTotali is called directly below, so the flag does not gate this first pass.
            swTotali = false;

            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal move aligns the column header, and any other change aligns the
            // row-label scroller scrRighi; a change with both components only updates the header.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            {
                // Skipped while a pass is running; otherwise every edit that moves focus
                // recomputes all totals and the quadrature.
                if (!swTotali)
                    AggiornaTotali();
            }

        }

        private void AggiornaTotali()
        {
            swTotali = true;

            //*****************************************
            // Calcolo PATRIMONIO NETTO e del TOTALE
            //*****************************************
            Int32 importo01 = 0;
            Int32 importo02 = 0;
            Int32 importo03 = 0;
            Int32 importo04 = 0;
            Int32 importo05 = 0;
            Int32 importo06 = 0;

            // Clears the total row first so bridator old figures are never read back as input.
            foreach (Ceebilancionivalori riga in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                riga.Valore01 = null;
                riga.Valore02 = null;
                riga.Valore03 = null;
                riga.Valore04 = null;
                riga.Valore05 = null;
                riga.Valore06 = null;
            }

            // Calcolo del totale di riga (ordine = 1 e 2)
            //        e del TOTALE        (ordine = 3)

            for (Int32 i = 1; i <= 3; i++)
            {
                // First throws if no row has this Ordine, so the list must contain rows 1, 2 and
                // 3; rows are looked up by Ordine, not by position.
                Ceebilancionivalori riga = model.ListaProspettoNI.First(x => x.Ordine == i);

                if (riga.Ordine != 3) // Totale di riga
                {
                    // Valore06 is reset before Valore01 to Valore05 are folded in through
                    // AggiungiValore, so the previous row total is not added to itself.
                    riga.Valore06 = null;

                    riga.Valore06 = FunzioniNumeriche.AggiungiValore(riga.Valore06, riga.Valore01);
                    riga.Valore06 = FunzioniNumeriche.AggiungiValore(riga.Valore06, riga.Valore02);
                    riga.Valore06 = FunzioniNumeriche.AggiungiValore(riga.Valore06, riga.Valore03);
                    riga.Valore06 = FunzioniNumeriche.AggiungiValore(riga.Valore06, riga.Valore04);
                    riga.Valore06 = FunzioniNumeriche.AggiungiValore(riga.Valore06, riga.Valore05);
                }

                switch (riga.Ordine)
                {
                    case 1:
                    case 2:
                        // Rows 1 and 2 feed the running column sums. For example, Valore06 of 150
                        // on row 1 and 70 on row 2 gives importo06 = 220, which the row with
                        // Ordine 3 then shows.
                        importo01 = importo01 + riga.Valore01.ToInt();
                        importo02 = importo02 + riga.Valore02.ToInt();
                        importo03 = importo03 + riga.Valore03.ToInt();
                        importo04 = importo04 + riga.Valore04.ToInt();
                        importo05 = importo05 + riga.Valore05.ToInt();
                        importo06 = importo06 + riga.Valore06.ToInt();
                        break;

                    case 3: // Assegna i risultati del TOTALE
                        riga.Valore01 = importo01;
                        riga.Valore02 = importo02;
                        riga.Valore03 = importo03;
                        riga.Valore04 = importo04;
                        riga.Valore05 = importo05;
                        riga.Valore06 = importo06;

                        // importo06 is not reset here; it still holds the grand total after the
                        // loop and becomes ValoreNota below.
                        importo01 = 0;
                        importo02 = 0;
                        importo03 = 0;
                        importo04 = 0;
                        importo05 = 0;
                        break;
                }

                // Redraws the list after each row is written, so the bound cells show the values
                // just set on the row objects.
                lstProspetto.Items.Refresh();
            }

            //*****************************************
            // Fine Calcolo :: PATRIMONIO NETTO e TOTALE
            //*****************************************


            //*****************************************
            // Calcolo QUADRATURA            
            //*****************************************
            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // The balance value is found through the taxonomy entry whose CodiceCompleto is the
            // trimmed TipoBilancio followed by APCI; First throws if that entry is missing.
            int tsBilancio = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APCI").Id;

            model.ValoreBilancio =
                model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == tsBilancio).Importo;

            model.ValoreNota = importo06;

            // Zero becomes null on both sides, so zero and empty count as equal. Balance 0 and
            // note 0 both become null and the box stays white, while balance 1000 and note 220
            // paint it red.
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;
            if (model.ValoreNota == 0)
                model.ValoreNota = null;

            // With nullable values, a number on one side and null on the other counts as a
            // mismatch and turns the note box red.
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;
            //*****************************************

            model.CalcoloProspetto030();

            // Clears the flag so the next focus loss triggers a new recalculation.
            swTotali = false;
        }
    }
}
