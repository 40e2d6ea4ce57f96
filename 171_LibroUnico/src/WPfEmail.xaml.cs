/*
 * A send-confirmation dialog bound to the shared LibroUnicoVVM. ShowDialog returns true only if
 * ConfermaInvio closed the window, and any other close returns false.
 */
using Controlli;
using LibroUnico.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace LibroUnico
{
    public partial class WPfEmail : Window
    {

        LibroUnicoVVM model;
        bool esito = false;
        public WPfEmail(LibroUnicoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        public bool ShowDialog()
        {
            base.ShowDialog();
            return esito;
        }

        private void ConfermaInvio(object sender, RoutedEventArgs e)
        {
            esito = true;
            this.Close();

        }

        private void Esci(object sender, RoutedEventArgs e)
        {
            esito = false;
            this.Close();
        }

        private void cambiaTutti(object sender, RoutedEventArgs e)
        {
            bool sel = true;
            // IsChecked is a bool?, so an indeterminate (null) state counts as unchecked and
            // deselects every employee.
            if (chkTutti.IsChecked != true) sel = false;
            foreach (Model.DatiEmail dm in model.DipendentiEmail)
            {
                dm.Selezionato = sel;
            }
        }
    }
}
