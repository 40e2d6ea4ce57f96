/*
 * Drives a three-row note schedule bound to the shared BilancioCEEVVM, where rows 1 and 2 are
 * input rows and row 3 holds their column sums. On load, and whenever an edited text box loses
 * focus, AggiornaTotali rebuilds each input row's third column and fills the sum row. It then
 * compares the grand total with the balance amount stored under the taxonomy code made of
 * TipoBilancio plus "APD", and colours the host's txtValoreNota white on a match and red
 * otherwise. The swTotali flag keeps a recalculation from starting while one is running.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi087.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi087 : UserControl
    {

        /// <summary>
        /// Stays true for the whole of AggiornaTotali, and the focus handler skips recalculation
        /// while it is true.
        /// </summary>
        public bool swTotali { get; set; } = false;
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi087()
        {
        }

        public UCBilancioCEEProspettoNi087(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Makes the host's balance-check fields visible before the first computation, because
            // AggiornaTotali writes into them.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;

            swTotali = false;
            AggiornaTotali();
        }

        /// <summary>
        /// Keeps the header row aligned with horizontal scrolling of the data list, and the
        /// row-number column aligned with bridator vertical scrolling.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if(e.HorizontalChange != 0)
            {
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            }
            else
            {
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
            }
        }


        /// <summary>
        /// Recalculates after an edit leaves a text box, unless a recalculation is already in
        /// progress.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
                AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            int valore01 = 0;
            int valore02 = 0;
            int valore03 = 0;

            // The sum row is emptied first so bridator previous values are not read back in.
            foreach (var o in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
                o.Valore02 = null;
                o.Valore03 = null;
            }

            // The loop goes by ascending Ordine, so rows 1 and 2 are summed before row 3 is
            // reached; First throws if any Ordine from 1 to 3 is missing. Example: row 1 = 10, 20
            // and row 2 = 5, 5 give row totals 30 and 10, and row 3 = 15, 25, 40.
            for (int i = 1; i <= 3; i++)
            {
                var tr = model.ListaProspettoNI.First(x => x.Ordine == i);

                if (tr.Ordine != 3)
                {
                    // Cleared before adding, so the row total is rebuilt rather than added onto
                    // bridator old value.
                    tr.Valore03 = null;

                    tr.Valore03 = tr.Valore03.AggiungiValore(tr.Valore01);
                    tr.Valore03 = tr.Valore03.AggiungiValore(tr.Valore02);
                }

                switch (tr.Ordine)
                {
                    case 1:
                    case 2:
                        valore01 += tr.Valore01.ToInt();
                        valore02 += tr.Valore02.ToInt();
                        valore03 += tr.Valore03.ToInt();
                        break;
                    case 3:
                        tr.Valore01 = valore01;
                        tr.Valore02 = valore02;
                        tr.Valore03 = valore03;
                        // valore03 is not reset here because it is read after the loop as the note
                        // total.
                        valore01 = 0;
                        valore02 = 0;
                        break;
                }
                lstProspetto.Items.Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;
            // Finds the taxonomy entry whose full code is the trimmed TipoBilancio followed by
            // APD; First throws if there is none.
            var valore = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APD").Id;

            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == valore).Importo;

            model.ValoreNota = valore03;

            // Zero becomes null on both sides, so a zero total and a missing amount compare equal:
            // a balance of 0 with empty rows gives null == null and a white box.
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;

            if (model.ValoreNota == 0)
                model.ValoreNota = null;

            if (model.ValoreBilancio == model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.White;
            else
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;


            // Runs the model's dependent prospectus calculation only after the note total and
            // colour are set, while swTotali is still true.
            model.CalcoloProspetto030();

            swTotali = false;
        }
    }
}
