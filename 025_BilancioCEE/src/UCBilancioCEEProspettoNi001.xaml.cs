/*
 * Keeps the totals of a prospetto list in step as the user edits it, and compares the resulting
 * total with the amount stored in the current bilancio. On load and whenever a text box loses
 * keyboard focus, AggiornaTotali recomputes each row's third value and writes the totals of rows 1
 * and 2 into row 3. It then colours the note field in model.UCBLNI red on a mismatch. The swTotali
 * flag blocks re-entry while a recalculation is running.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Threading;
using System.Xml.Serialization;
using BilancioCEE.Model;
using Libreria;
using BilancioCEE.DataAccess;
using System.Dynamic;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi001 : UserControl
    {
        /// <summary>
        /// True only while AggiornaTotali runs, so focus events raised during its list refreshes
        /// skip a second recalculation.
        /// </summary>
        public bool swTotali { get; set; }

        BilancioCEE.VVModel.BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi001()
        {
        }
        /// <summary>
        /// Sets both the field and DataContext to the same model, so the XAML bindings and the
        /// handlers below work on one shared state.
        /// </summary>
        public UCBilancioCEEProspettoNi001(BilancioCEE.VVModel.BilancioCEEVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

       private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Shows the balance-check labels and amount fields on the model's UCBLNI control
            // before the first calculation fills them.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;

            swTotali = false;
            AggiornaTotali();
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
           if (!swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;

            int valore01 = 0;
            int valore02 = 0;
            int valore03 = 0;
            // Rows are walked by Ordine so rows 1 and 2 are summed before row 3 receives the
            // totals; for example, row 1 with 100 and 50 and row 2 with 20 and 30 give row 3 the
            // values 120, 80 and 200.
            foreach(var item in model.ListaProspettoNI.OrderBy(x => x.Ordine))
            {
                item.Valore03 = null;
                // Row 3 is the summary row; bridator Valore03 comes from the running totals instead of
                // bridator own two amounts.
                if (item.Ordine != 3)
                {
                    item.Valore03 = FunzioniNumeriche.AggiungiValore(item.Valore03, item.Valore01);
                    item.Valore03 = FunzioniNumeriche.AggiungiValore(item.Valore03, item.Valore02);
                }

                // TOTALI
                switch (item.Ordine)
                {
                    // 010 e 020 la somma dei valori
                    case 1:
                    case 2:
                        valore01 += FunzioniNumeriche.ToInt(item.Valore01);
                        valore02 += FunzioniNumeriche.ToInt(item.Valore02);
                        valore03 += FunzioniNumeriche.ToInt(item.Valore03);
                        break;
                    // 030 la somma delle 010 e 020
                    case 3:
                        item.Valore01 = valore01;
                        item.Valore02 = valore02;
                        item.Valore03 = valore03;
                        break;
                }

                lstProspetto.Items.Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // Finds the taxonomy entry whose code is the trimmed bilancio type followed by APA,
            // and takes that entry's amount from the current bilancio as the value the note total
            // must match.
            int idTassonomia = model.ListaTassonomia.First(x => x.CodiceCompleto == (model.TipoBilancio.Trim() + "APA")).Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idTassonomia).Importo;
            model.ValoreNota = valore03;

            // Zero becomes null on both sides, so a zero total and a missing amount compare as
            // equal and the field stays white.
            if (model.ValoreBilancio == 0) model.ValoreBilancio = null;
            if (model.ValoreNota == 0) model.ValoreNota = null;

            if (model.ValoreBilancio == model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.White;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;

            // Runs after row 3 has been filled, so CalcoloProspetto030 sees the updated totals.
            model.CalcoloProspetto030();

            swTotali = false;
        }
    }
}
