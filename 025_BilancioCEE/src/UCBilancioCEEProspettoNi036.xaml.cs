/*
 * Shows a six-row note table with four value columns, bound to the shared BilancioCEEVVM, and
 * recomputes its derived cells whenever a cell editor loses focus. AggiornaTotali first rebuilds
 * Valore04 of each input row from Valore01–Valore03. It then adds each column over rows 1 to 4
 * into rows 5 and 6. The column-04 total is compared with the balance amount stored under
 * TipoBilancio + "PPB", and UCBLNI's txtValoreNota turns red when they differ. swTotali stops
 * focus events raised during a recompute from starting another one.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi036 : UserControl
    {
        /// <summary>
        /// Set for the whole of AggiornaTotali and checked by the focus handler so that the
        /// recompute does not run again while it is still running.
        /// </summary>
        public bool swTotali { get; set; }
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi036()
        {
        }

        public UCBilancioCEEProspettoNi036(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;

            swTotali = false;
            AggiornaTotali();
        }

        /// <summary>
        /// Horizontal scrolling moves the column header; any other change moves the row header to
        /// the list's vertical offset.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;

            // One running sum per column: the Attivo sums collect row 1, and the Passivo sums
            // collect rows 2 to 4.
            int ImportoAttivo01 = 0;
            int ImportoAttivo02 = 0;
            int ImportoAttivo03 = 0;
            int ImportoAttivo04 = 0;
            int ImportoPassivo01 = 0;
            int ImportoPassivo02 = 0;
            int ImportoPassivo03 = 0;
            int ImportoPassivo04 = 0;

            foreach (Ceebilancionivalori o in model.ListaProspettoNI.Where(x => x.Ordine == 5 || x.Ordine == 6).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
            }

            // Ordine 1 to 6 must each be present, or First throws; the ascending loop makes rows 1
            // to 4 read before rows 5 and 6 are written.
            for (int i = 1; i <= 6; i++)
            {
                Ceebilancionivalori ceebilancionivalori = model.ListaProspettoNI.First(x => x.Ordine == i);

                // Valore04 of rows 1 to 4 is rebuilt from null through AggiungiValore over the
                // first three columns, and it has to be done here, before the switch adds it into
                // the column-04 sums.
                if (ceebilancionivalori.Ordine != 5 && ceebilancionivalori.Ordine != 6)
                {
                    ceebilancionivalori.Valore04 = null;
                    ceebilancionivalori.Valore04 = ceebilancionivalori.Valore04.AggiungiValore(ceebilancionivalori.Valore01);
                    ceebilancionivalori.Valore04 = ceebilancionivalori.Valore04.AggiungiValore(ceebilancionivalori.Valore02);
                    ceebilancionivalori.Valore04 = ceebilancionivalori.Valore04.AggiungiValore(ceebilancionivalori.Valore03);
                }

                switch (ceebilancionivalori.Ordine)
                {
                    case 1:
                        ImportoAttivo01 += ceebilancionivalori.Valore01.ToInt();
                        ImportoAttivo02 += ceebilancionivalori.Valore02.ToInt();
                        ImportoAttivo03 += ceebilancionivalori.Valore03.ToInt();
                        ImportoAttivo04 += ceebilancionivalori.Valore04.ToInt();
                        break;

                    case 2:
                    case 3:
                    case 4:
                        ImportoPassivo01 += ceebilancionivalori.Valore01.ToInt();
                        ImportoPassivo02 += ceebilancionivalori.Valore02.ToInt();
                        ImportoPassivo03 += ceebilancionivalori.Valore03.ToInt();
                        ImportoPassivo04 += ceebilancionivalori.Valore04.ToInt();
                        break;

                    case 5:
                        ceebilancionivalori.Valore01 = ImportoPassivo01;
                        ceebilancionivalori.Valore02 = ImportoPassivo02;
                        ceebilancionivalori.Valore03 = ImportoPassivo03;
                        ceebilancionivalori.Valore04 = ImportoPassivo04;
                        break;

                    // Each column is summed on its own. Example: column 02 with row 1 = 50 and
                    // rows 2–4 = 10, 0, 5 gives row 5 = 15 and row 6 = 65.
                    case 6:
                        ceebilancionivalori.Valore01 = ImportoAttivo01 + ImportoPassivo01;
                        ceebilancionivalori.Valore02 = ImportoAttivo02 + ImportoPassivo02;
                        ceebilancionivalori.Valore03 = ImportoAttivo03 + ImportoPassivo03;
                        ceebilancionivalori.Valore04 = ImportoAttivo04 + ImportoPassivo04;
                        break;
                }

                ((CollectionView)lstProspetto.Items).Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;

            int vb = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "PPB").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == vb).Importo;

            // Only the column-04 total is checked against the balance amount; columns 01–03 are
            // not compared.
            model.ValoreNota = ImportoAttivo04 + ImportoPassivo04;

            // Zero becomes null on both sides, so a missing amount and a zero amount count as
            // matching.
            if (model.ValoreBilancio == 0) model.ValoreBilancio = null;
            if (model.ValoreNota == 0) model.ValoreNota = null;

            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;

            swTotali = false;
        }
    }
}
