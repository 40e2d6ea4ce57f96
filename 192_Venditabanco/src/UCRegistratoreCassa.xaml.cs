/*
 * A cash-register control that hands all work to a VenditabancoVVM and only wires the screen to
 * it. The constructor binds the view to the model and registers the control on it. When an input
 * box gains focus, its handler loads the model's shared keyboard state: field name, type, lengths,
 * decimals and current value. The on-screen keys then act on that one field through
 * GestisciTastiera. When the matching txtFocus… control gains focus, the model's Dopo… method is
 * called to process the entry.
 */
using Controlli;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Venditabanco.DataAccess;
using Venditabanco.VVModel;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per UCRegistratoreCassa.xaml
    /// </summary>
    public partial class UCRegistratoreCassa : UserControl
    {

        /// <summary>
        /// The view-model shared with the hosting page. Only the constructor that takes a model
        /// sets it.
        /// </summary>
        private VenditabancoVVM model = null;



        public UCRegistratoreCassa()
        {

        }
        public UCRegistratoreCassa(VenditabancoVVM  model)
        {
            InitializeComponent();
            this.model = model;
            // Setting the model as DataContext lets the XAML bindings resolve against it.
            DataContext = model;
            // UCVBR is assigned before ImpostaSchermo runs, so that call already finds this
            // control on the model.
            model.UCVBR = this;
            model.ImpostaSchermo();
        }



#region textbox events gotfocus

        #region focus
        /// <summary>
        /// Closing the sale is left entirely to the model; this handler adds no checks of bridator own.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            model.EsciVenditabanco();
        }

        #endregion

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // A key press is ignored until some box has gained focus and set CampoTastiera.
            if (string.IsNullOrEmpty(model.CampoTastiera))
                return;
            // Each keypad button identifies its key through its Tag, which is passed on as a
            // string.
            model.GestisciTastiera(((FrameworkElement)sender).Tag.ToString());
        }

        private void btnAttivaTotali_Click(object sender, RoutedEventArgs e)
        {
            model.AttivaTotali();
        }



        #endregion

        private void txtCodiceArticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Code fields use type "S" and no decimals. The numeric fields below use "N".
            model.TipoCampoTastiera = "S";
            model.CampoTastiera = "CodiceArticolo";
            model.LunghezzaTastiera = 18;
            model.InteroTastiera = 18;
            model.Decimalitastiera = 0;
            // The current value is loaded first, so keypad input starts from what the field
            // already holds.
            model.ValoreStringa = model.CodiceArticolo;
            // This enables the companion control, so moving focus onward triggers the lookup in
            // txtFocusArticolo_GotKeyboardFocus.
            txtFocusArticolo.IsEnabled = true;
        }
        private void txtFocusArticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The companion is disabled again at once. It can only fire again after the code box
            // regains focus and re-enables it.
            txtFocusArticolo.IsEnabled = false;
            // When DopoCodiceArticolo returns false, FocusArticolo is called.
            if (!model.DopoCodiceArticolo(true))
                model.FocusArticolo();
        }
        private void txtCodiceArticoloBarCode_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "S";
            model.CampoTastiera = "CodiceArticolo";
            // This is the barcode variant of the code field, limited to 13 characters instead of
            // 18.
            model.LunghezzaTastiera = 13;
            model.InteroTastiera = 13;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.CodiceArticolo;
            txtFocusArticoloBarCode.IsEnabled = true;
        }
        private void txtCodiceArticoloBarCode_KeyUp(object sender, KeyEventArgs e)
        {
            // Enter runs the same lookup directly with null event args, without waiting for focus
            // to move.
            if (e.Key == Key.Enter)
                txtFocusArticoloBarCode_GotKeyboardFocus(sender, null);
        }
        private void txtFocusArticoloBarCode_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusArticoloBarCode.IsEnabled = false;
            if (!model.DopoCodiceArticolo(true))
                model.FocusArticolo();
        }






        private void txtQuantita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "QuantitaArticolo";
            // In each numeric field the total length is the integer digits plus decimals plus one:
            // 3+2+1=6 here, 5+2+1=8 for prices, 2+2+1=5 for the discount.
            model.LunghezzaTastiera = 6;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 2;
            // With "###.00", a quantity of 1.5 becomes "1.50", but 0 becomes ".00" because # drops
            // a leading zero.
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.QuantitaArticolo).ToString("###.00");
            txtFocusQuantita.IsEnabled = true;
        }
        private void txtFocusQuantita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.DopoQuantita();
        }
        #region prezzo

        private void txtPrezzo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "PrezzoArticolo";
            model.LunghezzaTastiera = 8;
            model.InteroTastiera = 5;
            model.Decimalitastiera = 2;
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.PrezzoArticolo).ToString("#####.00");
            txtFocusPrezzo.IsEnabled = true;
        }
        private void txtFocusPrezzo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.DopoPrezzo();
        }
        #endregion

        #region sconto
        private void txtSconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "ScontoArticolo";
            model.LunghezzaTastiera = 5;
            model.InteroTastiera = 2;
            model.Decimalitastiera = 2;
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontoArticolo).ToString("##.00");
            txtFocusSconto.IsEnabled = true;
        }
        private void txtFocusSconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.DopoSconto();
        }
        #endregion
        #region scontoimporto
        private void txtScontoImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "ScontoImportoArticolo";
            model.LunghezzaTastiera = 8;
            model.InteroTastiera = 5;
            model.Decimalitastiera = 2;
            model.ValoreStringa = FunzioniNumeriche.ToDecimal(model.ScontoImportoArticolo).ToString("#####.00");
            txtFocusScontoImporto.IsEnabled = true;
        }

        private void txtFocusScontoImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.DopoScontoImporto();
        }
        #endregion








        private void btnRicerca_Click(object sender, RoutedEventArgs e)
        {
            // After a search the model's FocusArticolo is called, as after a failed code lookup.
            model.RicercaArticolo();
            model.FocusArticolo();
        }

        private void BarcodeArticolo(object sender, RoutedEventArgs e)
        {
            // Passing the negation of swBarcode makes the button act as a toggle.
            model.BarcodeArticolo(!model.swBarcode);
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // A delete is only requested when a current row exists and its Id is not 0.
            if (model.RigoScontrino != null && model.RigoScontrino.Id != 0)
                model.CancellaArticolo();
        }

        private void btnOmaggio_Click(object sender, RoutedEventArgs e)
        {
            // Only the row type of the current row changes here: "M" for a gift, "R" for a return
            // in the next handler.
            model.RigoScontrino.TipoRigo = "M";
        }

        private void btnReso_Click(object sender, RoutedEventArgs e)
        {
            model.RigoScontrino.TipoRigo = "R";
        }

        private void btnAzzeraPrezzi_Click(object sender, RoutedEventArgs e)
        {
            // This flips the flag only. Its effect depends on where the model reads
            // swAzzeraPrezzi.
            model.swAzzeraPrezzi = !model.swAzzeraPrezzi;
        }


    }
}
