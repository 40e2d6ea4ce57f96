/*
 * Shows a six-row note table bound to the shared BilancioCEEVVM and recomputes its derived rows
 * whenever a cell editor loses focus. AggiornaTotali adds Valore01 of rows 1 to 4 into rows 5 and
 * 6. It then compares the resulting total with the balance amount stored under the taxonomy code
 * TipoBilancio + "PPB", and paints UCBLNI's txtValoreNota red when they differ. swTotali stops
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
    public partial class UCBilancioCEEProspettoNi035 : UserControl
    {
        /// <summary>
        /// True only while AggiornaTotali runs; the focus handler skips the recompute when it is
        /// set.
        /// </summary>
        public bool swTotali { get; set; }
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi035()
        {
        }

        public UCBilancioCEEProspettoNi035(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Shows the reconciliation controls that the Ni034 view hides, then computes the totals
        /// once so they are filled before any edit.
        /// </summary>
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

            int ImportoAttivo = 0;
            int ImportoPassivo = 0;

            // Rows 5 and 6 are derived, so their old values are cleared before they are
            // recomputed.
            foreach (Ceebilancionivalori o in model.ListaProspettoNI.Where(x => x.Ordine == 5 || x.Ordine == 6).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
            }

            // Rows with Ordine 1 to 6 must all exist, since First throws when one is missing;
            // visiting them in ascending order makes rows 1 to 4 summed before rows 5 and 6 are
            // written. Example: row 1 = 100 and rows 2–4 = 20, 30, 10 give row 5 = 60 and row 6 =
            // 160.
            for (int i = 1; i <= 6; i++)
            {
                Ceebilancionivalori ceebilancionivalori = model.ListaProspettoNI.First(x => x.Ordine == i);

                switch (ceebilancionivalori.Ordine)
                {
                    case 1:
                        ImportoAttivo += ceebilancionivalori.Valore01.ToInt();
                        break;

                    case 2:
                    case 3:
                    case 4:
                        ImportoPassivo += ceebilancionivalori.Valore01.ToInt();
                        break;

                    case 5:
                        ceebilancionivalori.Valore01 = ImportoPassivo;
                        break;

                    case 6:
                        ceebilancionivalori.Valore01 = ImportoAttivo + ImportoPassivo;
                        break;
                }
                ((CollectionView)lstProspetto.Items).Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;

            int vb = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "PPB").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == vb).Importo;

            model.ValoreNota = ImportoAttivo + ImportoPassivo;

            // Zero is turned into null, so an empty total and a zero total compare as equal.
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
