/*
 * An editing view for discount bands and their detail rows, bound to the same FasceScontoVVM as
 * the list view and registered on it as UCFSG. Selecting a band or detail row passes it to the
 * model. Leaving a discount text box may refresh the detail. The recharge dialog edits the model's
 * current detail through the same shared model.
 */
using System.Windows;
using System.Windows.Controls;

namespace FasceSconto
{
    /// <summary>
    /// Logica di interazione per UCFasceScontoGestione.xaml
    /// </summary>
    public partial class UCFasceScontoGestione : UserControl
    {
        VVModel.FasceScontoVVM model = null;

        /// <summary>
        /// This constructor never calls InitializeComponent and leaves model null, so only the
        /// other constructor gives a control whose handlers work.
        /// </summary>
        public UCFasceScontoGestione()
        {
        }

        public UCFasceScontoGestione(VVModel.FasceScontoVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = this.model;

            this.model.UCFSG = this;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The code field gets focus once the control is loaded into the tree.
            this.txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestione();
        }

        private void lstSconti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged also fires when the selection is cleared; the null check keeps that
            // case away from the model.
            if (this.lstSconti.SelectedItem != null) this.model.ModificaSconto(this.lstSconti.SelectedItem);
        }

        private void lstScontiDettaglio_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (this.lstScontiDettaglio.SelectedItem != null) this.model.ModificaDettaglio(this.lstScontiDettaglio.SelectedItem);
        }

        private void txtSconto_LostFocus(object sender, RoutedEventArgs e)
        {
            // This handler is shared by the three discount boxes, so the sender's Name picks the
            // case; a box with any other name does nothing.
            Controlli.TextBox _txtBox = (Controlli.TextBox)sender;

            switch(_txtBox.Name)
            {
                case "txtSconto01" :

                    // For the first discount, an empty current detail or a null or zero value only
                    // marks the event handled; AggiornaDettaglio is not called here.
                    if (this.model.ItemCorrenteScontiDettaglio == null || Libreria.FunzioniNumeriche.IsNullOrZero(this.model.ItemCorrenteScontiDettaglio.Sconto01)) e.Handled = true;
                    break;
                case "txtSconto02" :

                    // Refreshes the detail only when there is no current detail or bridator second
                    // discount is null or zero.
                    if (this.model.ItemCorrenteScontiDettaglio == null || Libreria.FunzioniNumeriche.IsNullOrZero(this.model.ItemCorrenteScontiDettaglio.Sconto02)) this.model.AggiornaDettaglio();
                    break;
                case "txtSconto03" :

                    if (this.model.ItemCorrenteScontiDettaglio == null || Libreria.FunzioniNumeriche.IsNullOrZero(this.model.ItemCorrenteScontiDettaglio.Sconto03)) this.model.AggiornaDettaglio();
                    break;
            }
        }

        private void btnRicarica_Click(object sender, RoutedEventArgs e)
        {
            // The dialog gets the same model instance; ShowDialog blocks until it closes, so any
            // value it writes into the current detail is already in place when this returns.
            WPFRicarica wind = new WPFRicarica(this.model);
            wind.ShowDialog();
        }

        private void btnDuplica_Click(object sender, RoutedEventArgs e)
        {
            this.model.Duplica();
        }





    }
}
