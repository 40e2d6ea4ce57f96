/*
 * Keeps a per-row total for rows 1 to 8 of a table. For each row, Valore09 is rebuilt from
 * Valore01 through Valore05, Valore07 and Valore08, and Valore06 receives a copy of Valore05. The
 * calculation runs on load and again whenever a text box loses focus, and swTotali blocks nested
 * runs. On load the page also hides the balancing fields on the shared UCBLNI control.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi033 : UserControl
    {

        /// <summary>
        /// Variable to track if the Calc method is running
        /// </summary>
        public bool swTotali { get; set; }



        #region "Variabili globali"

        /// <summary>
        /// Shared view-model whose ListaProspettoNI rows are rewritten in place.
        /// </summary>
        private BilancioCEEVVM model = null;

        #endregion


        #region "Inizializzazioni"

        public UCBilancioCEEProspettoNi033()
        {
        }

        /// <summary>
        /// Questo costruttore viene chiamato dalla maschera contenitore
        /// </summary>
        /// <param name="model">Modello della maschera</param>
        public UCBilancioCEEProspettoNi033(BilancioCEEVVM model)
        {
            // The bindings and this code act on the same model object.
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // These fields are shown only by page 029.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;



            // The guard is cleared so the initial totals are computed.
            swTotali = false;
            AggiornaTotali();
        }

        #endregion

        /// <summary>
        /// Event handler to allow scroll the Grid header synchronized with the body
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Not for Horizontal scroll
            if (e.HorizontalChange == 0)
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
            else
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }



        #region Totale prospetto Nota Integrativa


        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Skips focus losses raised while a pass is running.
            if (!swTotali)
                AggiornaTotali();
        }


        /// <summary>
        /// Eseguo la sommatoria dei valori di ogni riga;
        /// visualizzo il totale nel campo Valore09
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali = true;

            // First throws unless rows with Ordine 1 to 8 all exist.
            for (int i = 1; i <= 8; i++)
            {
                var e = model.ListaProspettoNI.First(x => x.Ordine == i);


                // Cleared so the total is rebuilt rather than added onto the previous value.
                e.Valore09 = null;

                e.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore09, e.Valore01);
                e.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore09, e.Valore02);
                e.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore09, e.Valore03);
                e.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore09, e.Valore04);
                e.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore09, e.Valore05);
                // Valore06 is left out because it repeats Valore05, and adding it would count that
                // column twice.
                e.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore09, e.Valore07);
                e.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(e.Valore09, e.Valore08);

                // For example, with Valore05 at 4, Valore06 also becomes 4, and Valore09 includes
                // the 4 only once.
                e.Valore06 = e.Valore05;

                // Redraws the list after each row.
                lstProspetto.Items.Refresh();

            }

            // Re-enables recalculation.
            swTotali = false;
        }



        #endregion

    }
}
