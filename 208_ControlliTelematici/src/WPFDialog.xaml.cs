/*
 * Dialog that collects a password and, when swpin is true, a pin into the DatiUtente it edits in
 * place; the caller reads the values from that same object.
 */
using ControlliTelematici.Model;
using System.Windows;
using System.Windows.Controls;

namespace ControlliTelematici
{
    /// <summary>
    /// Logica di interazione per WPFDialog.xaml
    /// </summary>
    public partial class WPFDialog : System.Windows.Window
    {
        private DatiUtente dato;

        public WPFDialog(DatiUtente dato, bool swpin)
        {
            InitializeComponent();
            WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
            this.dato = dato;
            DataContext = dato;
            txtPin.IsEnabled = swpin;
        }

        /// <summary>
        /// Clears both values on the shared object, so a caller reading it afterwards finds neither
        /// a password nor a pin.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            dato.Password = null;
            dato.Pin = null;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            dato.Password = txtPassword.Password;
            dato.Pin = txtPin.Text != null ? txtPin.Text.ToString() : string.Empty;
            if(string.IsNullOrEmpty(dato.Password))
            {
                MessageBox.Show("Immettere la password!");
                return;
            }
            // The pin is required only when its box was enabled. Each failed check shows a message
            // and keeps the dialog open; Close runs only once both checks pass.
            if (txtPin.IsEnabled && string.IsNullOrEmpty(dato.Pin))
            {
                MessageBox.Show("Immettere il pin!");
                return;
            }
            Close();
        }
    }
}
