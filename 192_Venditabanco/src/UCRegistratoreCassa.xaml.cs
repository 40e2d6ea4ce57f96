using Controlli;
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

        private VenditabancoVVM model = null;



        /// <summary>
        /// This constructor skips InitializeComponent and leaves the model null, so the named
        /// controls stay unset and the exit button would fail; build through the other constructor.
        /// </summary>
        public UCRegistratoreCassa()
        {

        }
        /// <summary>
        /// InitializeComponent runs first so the named controls exist before the model is attached
        /// and the screen is set up.
        /// </summary>
        public UCRegistratoreCassa(VenditabancoVVM  model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings declared in the markup resolve against the shared view model from here on.
            DataContext = model;
            // The model gets a reference to this control before ImpostaSchermo runs, so that call
            // already finds it.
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

        }

        private void btnAttivaTotali_Click(object sender, RoutedEventArgs e)
        {
        }



        #endregion

        private void txtCodiceArticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        private void txtFocusArticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        private void txtCodiceArticoloBarCode_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        private void txtCodiceArticoloBarCode_KeyUp(object sender, KeyEventArgs e)
        {
        }
        private void txtFocusArticoloBarCode_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }






        private void txtQuantita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        private void txtFocusQuantita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        #region prezzo

        private void txtPrezzo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        private void txtFocusPrezzo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        #endregion

        #region sconto
        private void txtSconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        private void txtFocusSconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        #endregion
        #region scontoimporto
        private void txtScontoImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {

        }

        private void txtFocusScontoImporto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
        #endregion








        private void btnRicerca_Click(object sender, RoutedEventArgs e)
        {

        }

        private void BarcodeArticolo(object sender, RoutedEventArgs e)
        {

        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            
        }

        private void btnOmaggio_Click(object sender, RoutedEventArgs e)
        {
            
        }

        private void btnReso_Click(object sender, RoutedEventArgs e)
        {
           
        }

        private void btnAzzeraPrezzi_Click(object sender, RoutedEventArgs e)
        {
         
        }


    }
}
