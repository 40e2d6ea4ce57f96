/*
 * Modal dialog for changing an employee's email, bound to the shared EsportaWebVVM, so its
 * selections set AziendaCambioEmail, DipendenteEmail, VecchiaEmail and NuovaEmail. The confirm
 * button turns those values into a dativariazioneemail and closes the window. The caller gets that
 * object back from this class's ShowDialog, or null when the dialog is cancelled or closed any
 * other way.
 */
using EsportaWeb.Model;
using EsportaWeb.VVModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace EsportaWeb
{
    /// <summary>
    /// Logica di interazione per WPFCambioEmail.xaml
    /// </summary>
    public partial class WPFCambioEmail : Window
    {
        private EsportaWebVVM model;
        dativariazioneemail dativariazioneemail = null;

        public WPFCambioEmail(EsportaWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Hides Window.ShowDialog: it waits for the window to close, then returns the data built
        /// by the confirm button.
        /// </summary>
        public dativariazioneemail ShowDialog()
        {
            base.ShowDialog();
            return dativariazioneemail;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // If any of the four values is missing, the click does nothing and the window stays
            // open. Otherwise each email is checked with Varie.EmailValida before the request data
            // is built.
            if (model.AziendaCambioEmail != null && model.DipendenteEmail != null &&
                !string.IsNullOrEmpty(model.VecchiaEmail)
                && !string.IsNullOrEmpty(model.NuovaEmail))
            {
                if (!Varie.EmailValida(model.VecchiaEmail))
                {
                    System.Windows.MessageBox.Show("Vecchio indirizzo Email non valido");
                    return;
                }

                if (!Varie.EmailValida(model.NuovaEmail))
                {
                    System.Windows.MessageBox.Show("Inserire un indirizzo Email valido");
                    return;
                }

                dativariazioneemail = new dativariazioneemail
                {
                    codicefiscale = model.DipendenteEmail.CodiceFiscale,
                    oldemail = model.VecchiaEmail,
                    newemail = model.NuovaEmail
                };
                Close();
            }
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            dativariazioneemail = null;
            this.Close();
        }
    }
}
