/*
 * Window for the closing tally, where the user enters how many coins and banknotes of each
 * denomination were counted. Each denomination's text box, on getting keyboard focus, points the
 * shared keypad state at that denomination. It sets the field name, the numeric type, the 3/3/0
 * limits and the current count from ChiusuraTotali as the starting string. AzzeraTastiera clears
 * the target, so keypad presses are ignored. The window holds no copy of the counts: edits land on
 * the caller's model, and closing just dismisses the window.
 */
using Libreria;
using LibreriaStampe;
using System.Windows;
using Venditabanco.VVModel;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per WPFVenditabancoDistintaChiusura.xaml
    /// </summary>
    public partial class WPFVenditabancoDistintaChiusura : Window
    {
        public WPFVenditabancoDistintaChiusura()
        {
        }
        VenditabancoVVM model = null;
        /// <summary>
        /// Bindings go through the caller's model, so the ChiusuraTotali values typed here are the
        /// same ones the caller sees after the window closes.
        /// </summary>
        public WPFVenditabancoDistintaChiusura(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Nothing is saved or checked before closing, because the counts already sit on the shared
        /// model.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
          
        }

        /// <summary>
        /// Each denomination handler repeats this pattern and differs only in the field name and
        /// the ChiusuraTotali property it reads. The name given to CampoTastiera matches that
        /// property's name. The non-empty CampoTastiera is what lets the numeric keypad control
        /// forward key presses.
        /// </summary>
        private void txtEuro5_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro5";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            // The keypad starts from the stored count rather than from empty. For example, if
            // Euro5 is already 4, ValoreStringa becomes "4".
            model.ValoreStringa = model.ChiusuraTotali.Euro5.ToString();
            // Every denomination handler clears swPrezzo, so moving between boxes never carries it
            // over from another field.
            model.swPrezzo = false;
        }

        /// <summary>
        /// Same setup as Euro5, with the name and the starting value taken from Euro10.
        /// </summary>
        private void txtEuro10_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro10";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro10.ToString();
            model.swPrezzo = false;
        }

        private void txtEuro20_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro20";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro20.ToString();
            model.swPrezzo = false;
        }

        private void txtEuro50_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro50";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro50.ToString();
            model.swPrezzo = false;
        }

        private void txtEuro100_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro100";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro100.ToString();
            model.swPrezzo = false;
        }

        /// <summary>
        /// Same setup for the 200-euro count. Like the other banknotes it uses the same 3/3/0
        /// limits as the coins.
        /// </summary>
        private void txtEuro200_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro200";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro200.ToString();
            model.swPrezzo = false;
        }

        private void txtEuro500_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro500";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro500.ToString();
            model.swPrezzo = false;
        }

        /// <summary>
        /// Coin fields follow the same pattern. Cent1 is both the keypad target name and the
        /// ChiusuraTotali property it is seeded from.
        /// </summary>
        private void txtCent1_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Cent1";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Cent1.ToString();
            model.swPrezzo = false;
        }

        private void txtCent2_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Cent2";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Cent2.ToString();
            model.swPrezzo = false;
        }

        private void txtCent5_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Cent5";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Cent5.ToString();
            model.swPrezzo = false;
        }

        private void txtCent10_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Cent10";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Cent10.ToString();
            model.swPrezzo = false;
        }

        private void txtCent20_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Cent20";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Cent20.ToString();
            model.swPrezzo = false;
        }

        private void txtCent50_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Cent50";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Cent50.ToString();
            model.swPrezzo = false;
        }

        /// <summary>
        /// The one- and two-euro coin handlers come after the cent ones but set the keypad in
        /// exactly the same way.
        /// </summary>
        private void txtEuro1_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro1";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro1.ToString();
            model.swPrezzo = false;
        }

        /// <summary>
        /// Last denomination handler, the same as the others with Euro2 as the name and the
        /// starting value.
        /// </summary>
        private void txtEuro2_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.TipoCampoTastiera = "N";
            model.CampoTastiera = "Euro2";
            model.LunghezzaTastiera = 3;
            model.InteroTastiera = 3;
            model.Decimalitastiera = 0;
            model.ValoreStringa = model.ChiusuraTotali.Euro2.ToString();
            model.swPrezzo = false;
        }
        /// <summary>
        /// It has the focus-change signature, so it can be wired to keyboard focus events in the
        /// XAML. Emptying CampoTastiera makes the numeric keypad's Button_Click return at once, so
        /// presses made while no denomination box is targeted change nothing. The other keypad
        /// settings are left as they were and are overwritten by the next denomination's focus
        /// handler.
        /// </summary>
        private void AzzeraTastiera(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.CampoTastiera = string.Empty;
        }
    }
}
