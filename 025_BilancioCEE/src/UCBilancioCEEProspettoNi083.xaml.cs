/*
 * Maintains a single computed total for its schedule. On load and whenever an edited text box
 * loses focus, the row with Ordine 1 in ListaProspettoNI gets Valore07 as the sum of its Valore01
 * to Valore06. Like the Ni081 schedule it shows the shared UCBLNI summary fields, but it does not
 * compare a balance amount or colour them. swTotali keeps a recalculation from starting while one
 * is running.
 */
using Controlli;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.Model;
using BilancioCEE.VVModel;

using static BilancioCEE.VVModel.BilancioCEEVVM;
using Libreria;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi083.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi083 : UserControl
    {
        private BilancioCEEVVM model = null;

        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi083()
        {
        }

        public UCBilancioCEEProspettoNi083(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// This schedule shows the balance-sheet summary fields too, and computes bridator row total as
        /// soon as it loads.
        /// </summary>
        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
            swTotali = false;
            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal scroll moves the header, and any other change makes the row labels
            // follow the vertical offset.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Recalculates only when no update is already running, as in the Ni081 schedule.
            if (!swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            this.swTotali = true;

            // The loop body runs once, for Ordine 1 only; First throws if that row is missing.
            // Valore07 is cleared before adding, so an earlier total is not counted again.
            for (int i = 1; i <= 1; i++)
            {
                BilancioCEE.Model.Ceebilancionivalori l = model.ListaProspettoNI.First(x => x.Ordine == i);
                l.Valore07 = null;
                l.Valore07 = FunzioniNumeriche.AggiungiValore(l.Valore07, l.Valore01);
                l.Valore07 = FunzioniNumeriche.AggiungiValore(l.Valore07, l.Valore02);
                l.Valore07 = FunzioniNumeriche.AggiungiValore(l.Valore07, l.Valore03);
                l.Valore07 = FunzioniNumeriche.AggiungiValore(l.Valore07, l.Valore04);
                l.Valore07 = FunzioniNumeriche.AggiungiValore(l.Valore07, l.Valore05);
                l.Valore07 = FunzioniNumeriche.AggiungiValore(l.Valore07, l.Valore06);

                // The row object is changed in place, so the list is refreshed to show the new
                // total.
                lstProspetto.Items.Refresh();
            }

            this.swTotali = false;
        }
    }
}
