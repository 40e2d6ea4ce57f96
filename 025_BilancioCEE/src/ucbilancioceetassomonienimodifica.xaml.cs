/*
 * User control for changing an NI taxonomy, registered on BilancioCEEVVM as UCBLTSNIM. It has no
 * logic of its own: its buttons call the view-model to read, update, run ImpostaProspetto or exit.
 */
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System.Windows.Controls;

namespace BilancioCEE
{
    public partial class UCBilancioCEETassomonieNIModifica : UserControl 
    {
        private BilancioCEEVVM model = null;
        public UCBilancioCEETassomonieNIModifica()
        {
        }

        public UCBilancioCEETassomonieNIModifica(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCBLTSNIM = this;
        }

        /// <summary>
        /// Nothing is loaded here, so data appears only after the read button is pressed.
        /// </summary>
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.EsciPage();
        }

        private void btnVisualizza_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.LeggiTassonominaNi();
        }

        private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AggiornaTassononiaNi();
        }

        private void btnProspetto_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.ImpostaProspetto();
        }
    }
}
