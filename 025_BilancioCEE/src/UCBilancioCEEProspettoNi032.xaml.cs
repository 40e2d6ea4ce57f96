using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi032 : UserControl
    {

        /// <summary>
        /// Variable to track if the Calc method is running
        /// </summary>
        public bool swTotali { get; set; }



        #region "Variabili globali"

        /// <summary>
        /// Only set by the constructor that takes the model; the Loaded handler and the totals read
        /// it.
        /// </summary>
        private BilancioCEEVVM model = null;

        #endregion


        #region "Inizializzazioni"

        public UCBilancioCEEProspettoNi032()
        {
        }

        /// <summary>
        /// Questo costruttore viene chiamato dalla maschera contenitore
        /// </summary>
        /// <param name="model">Modello della maschera</param>
        public UCBilancioCEEProspettoNi032(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hides the balancing fields that page 029 shows; this page keeps bridator total only
            // inside bridator own list.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;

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
            if (!swTotali)
                AggiornaTotali();

        }


        /// <summary>
        /// Eseguo la sommatoria dei singoli valori;
        /// visualizzo il totale nel campo ORDINE = 16
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali = true;

            int tot = 0;


            // Preparo per ricalcolo
            foreach (Ceebilancionivalori item in model.ListaProspettoNI.Where(x => x.Ordine == 16).OrderBy(o => o.Ordine))
            {
                // Clears the total row before the rows are read again, so an earlier total is
                // never counted.
                item.Valore01 = null;
            }


            // Rows 1 to 15 must exist before row 16, because First throws on a missing Ordine and
            // the sum has to be complete before row 16 gets it.
            for (int i = 1; i <= 16; i++)
            {
                var e = model.ListaProspettoNI.First(x => x.Ordine == i);

                switch (e.Ordine)
                {
                    case 16:
                        e.Valore01 = tot;

                        break;
                    default:

                        // ToInt turns each value into an integer before it is added. Example: rows
                        // holding 100, nothing and 50 give 150 in row 16.
                        tot += Libreria.FunzioniNumeriche.ToInt(e.Valore01);
                        break;
                }
                // Refreshes after each row so the edited values show in the list.
                lstProspetto.Items.Refresh();

            }

            swTotali = false;
        }



        #endregion
    }
}
