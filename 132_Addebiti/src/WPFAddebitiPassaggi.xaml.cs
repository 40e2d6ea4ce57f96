/*
 * Dialog for moving charges, bound to a shared AddebitiVVM view model. On load the room box gets
 * focus; entering it clears the guest list, and leaving it reloads the list. Focus is held in the
 * box while the typed room matches no recipient and fails the parking check. Each action button
 * closes the window, then runs its model operation.
 */
using Addebiti.VVModel;
using Controlli;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Addebiti
{
    /// <summary>
    /// Logica di interazione per WPFAddebitiPassaggi.xaml
    /// </summary>
    public partial class WPFAddebitiPassaggi : Window
    {
        AddebitiVVM model = null;
        public WPFAddebitiPassaggi()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The given view model is both the field the handlers call and the DataContext for the
        /// XAML bindings.
        /// </summary>
        public WPFAddebitiPassaggi(AddebitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            // The window closes before PassaAddebiti runs, so the operation runs after the dialog
            // is gone.
            model.PassaAddebiti();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void txtCamera_GotFocus(object sender, RoutedEventArgs e)
        {
            model.ListaOspitiPassaggi = null;
        }

        private void txtCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            var cam = txtCamera.Text;

            // An empty room skips the check, so an empty box can always be left.
            if (string.IsNullOrEmpty(cam.ToString()))
                return;

            var count = model.ListaDestinatari.Where(x => x.Camera == cam).Count();

            // Example: for room "12", if no recipient has Camera "12" and VerificaParcheggio
            // returns false, setting Handled cancels the focus change.
            if (count == 0 && !model.VerificaParcheggio(cam)) e.Handled = true;
        }

        private void txtCamera_LostFocus(object sender, RoutedEventArgs e)
        {
            // This runs only when the preview handler let focus leave.
            model.CaricaOspitiPassaggi();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtCamera.Focus();
        }

        private void btnEntita_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            model.PassaggioEntitaAddebiti();
        }

        private void btnDividi_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            model.DividiAddebiti();
        }
    }
}
