/*
 * Code-behind for a prospectus grid whose rows are the view-model's ListaProspettoNI. On load it
 * shows the four quadratura controls on the model's UCBLNI and computes a row total. It recomputes
 * that total whenever a text box is about to lose keyboard focus. Only the row with Ordine 1 is
 * totalled: its Valore08 is rebuilt from Valore01 through Valore07. swTotali is set for the length
 * of AggiornaTotali, so a focus-loss event can't start a second run while one is in progress.
 * Scrolling the body list moves the header and row-label scrollers with it.
 */
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;
using Controlli;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media.Media3D;
using System.Runtime.InteropServices.ComTypes;
using DataTable = System.Data.DataTable;
using Nota = BilancioCEE.Model.Ceebilancioni;
using ValoriNiErr = System.Collections.Generic.List<string>;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi044 : System.Windows.Controls.UserControl
    {
        private BilancioCEEVVM model = null;

        // senza questa piccola variabile sotto gli aggiornamenti vengono eseguiti mille volte se non uno per modifica
        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi044()
        {
        }

        public UCBilancioCEEProspettoNi044(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The 045, 047 and 048 prospectus controls hide these same four controls in their
            // Loaded handlers, so this one has to make them visible again.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
            // Cleared so the first focus-loss recomputation is not suppressed.
            this.swTotali = false;
            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal change is mirrored to the column header, and any other change to the
            // row labels. When both offsets change in one event, only the header follows.
            if (e.HorizontalChange != 0) scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Skipped while swTotali is true, that is while AggiornaTotali is already running.
            if (!this.swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;

            // The loop runs once, for Ordine 1 only; First throws if no row has that Ordine.
            for (int i = 1; i <= 1; i++)
            {
                Ceebilancionivalori r = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Cleared first so the total comes from the seven cells alone and is not built on
                // the previous Valore08. Re-running the method therefore gives the same result.
                r.Valore08 = null;
                r.Valore08 = r.Valore08.AggiungiValore(r.Valore01);
                r.Valore08 = r.Valore08.AggiungiValore(r.Valore02);
                r.Valore08 = r.Valore08.AggiungiValore(r.Valore03);
                r.Valore08 = r.Valore08.AggiungiValore(r.Valore04);
                r.Valore08 = r.Valore08.AggiungiValore(r.Valore05);
                r.Valore08 = r.Valore08.AggiungiValore(r.Valore06);
                r.Valore08 = r.Valore08.AggiungiValore(r.Valore07);
                ((System.Windows.Data.CollectionView)lstProspetto.Items).Refresh();
            }

            swTotali = false;
        }
    }
}
