/*
 * Code-behind for a two-column prospectus in which row 3 holds the sum of rows 1 and 2.
 * AggiornaTotali first clears row 3. It then reads the rows with Ordine 1 to 6 in turn, adding
 * rows 1 and 2 into running totals that are written into row 3 when it is reached. Rows 4 to 6 are
 * read but left unchanged. It runs once on load, with the quadratura controls on the model's
 * UCBLNI hidden. It runs again whenever a text box is about to lose focus, unless swTotali shows a
 * run already under way.
 */
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;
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
    public partial class UCBilancioCEEProspettoNi047 : System.Windows.Controls.UserControl
    {
        private BilancioCEEVVM model = null;

        // senza questa piccola variabile sotto gli aggiornamenti vengono eseguiti mille volte se non uno per modifica
        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi047()
        {
        }

        public UCBilancioCEEProspettoNi047(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;

            // Cleared so the first focus-loss recomputation is not suppressed.
            this.swTotali = false;
            AggiornaTotali();
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Skipped while swTotali is set, that is while a recomputation is in progress.
            if (!this.swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            int tot01 = 0;
            int tot02 = 0;
            // Clears row 3 first. Because Where keeps only rows with Ordine 3, the OrderBy has
            // nothing to reorder.
            foreach (Ceebilancionivalori r in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                r.Valore01 = null;
                r.Valore02 = null;
            }
            // Rows are looked up by Ordine, not by list position, so rows 1 and 2 are always added
            // before row 3 is written. First throws if any Ordine from 1 to 6 is missing. Example:
            // row 1 = 100, 40 and row 2 = 50, 10 give row 3 = 150, 50.
            for (int i=1; i <=6; i++)
            {
                Ceebilancionivalori r = model.ListaProspettoNI.First(x => x.Ordine == i);
                switch (r.Ordine)
                {
                    case 1:
                    case 2:
                        tot01 += r.Valore01.ToInt();
                        tot02 += r.Valore02.ToInt();
                        break;

                    case 3:
                        r.Valore01 = tot01;
                        r.Valore02 = tot02;
                        break;
                }
                ((System.Windows.Data.CollectionView)lstProspetto.Items).Refresh();
            }
            swTotali = false;
        }
    }
}
