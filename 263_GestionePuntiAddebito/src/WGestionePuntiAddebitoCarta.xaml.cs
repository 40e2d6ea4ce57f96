/*
 * Takes a card code into the shared GestionePuntiAddebitoVVM and has the model check it with
 * CartaVerifica. The user can confirm with the OK button or by pressing Enter in txtCarta, and
 * both close the dialog with DialogResult true.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using GestionePuntiAddebito.VVModel;


namespace GestionePuntiAddebito
{
    /// <summary>
    /// Interaction logic for WGestionePuntiAddebitoCarta.xaml
    /// </summary>
    public partial class WGestionePuntiAddebitoCarta : Window
    {
        private GestionePuntiAddebitoVVM model;
        public WGestionePuntiAddebitoCarta(GestionePuntiAddebitoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.model.CartaVerifica();
            this.DialogResult = true;
            this.Close();
        }

        /// <summary>
        /// The card field gets focus on load, so typed or scanned input goes straight into it.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtCarta.Focus();
        }

        /// <summary>
        /// Uses the same verify-and-close steps as btnOk_Click, run when Enter is released in the
        /// card field.
        /// </summary>
        private void txtCarta_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                this.model.CartaVerifica();
                this.DialogResult = true;
                this.Close();
            }
        }
    }
}
