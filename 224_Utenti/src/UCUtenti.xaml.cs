/*
 * Detail form for one user, bound to the shared UtentiVVM whose UtenteCorrente it edits.
 */
using System.Windows;
using System.Windows.Controls;

using Utenti.VVModel;
using Utenti.Model;
using Utenti.DataAccess;

namespace Utenti
{
    /// <summary>
    /// Logica di interazione per UCUtenti.xaml
    /// </summary>
    public partial class UCUtenti : UserControl
    {
        UtentiVVM model = null;

        public UCUtenti(UtentiVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = this.model;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaving reloads ListaUtenti from the provider before going back.
            model.EsciPageUtenti();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Codice is the key, so it stays editable only for a new user; for an existing user
            // focus goes to Descrizione instead.
            if (model.UtenteCorrente.NuovoUtente)
            {
                txtCodice.Focus();
            }
            else
            {
                txtCodice.IsEnabled = false;
                txtDescrizione.Focus();
            }
        }
    }
}
