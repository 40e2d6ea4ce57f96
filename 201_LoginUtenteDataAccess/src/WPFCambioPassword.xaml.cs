/*
 * Changes the logged-in user's password. The user is read again from the store, the current
 * password is checked, the two new entries must match, and the new password must pass the stored
 * rules. Only then is the user saved and the dialog closed with a true result.
 */
using System.Windows;
using Libreria;
using LoginUtente.DataAccess;
using LoginUtente.Model;

namespace LoginUtente
{
    /// <summary>
    /// Cambio della password dell'utente corrente, con le regole fissate nei dati della procedura.
    /// </summary>
    public partial class WPFCambioPassword : Window
    {
        private readonly LoginProvider provider = new LoginProvider();

        public WPFCambioPassword()
        {
            InitializeComponent();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            Utenti utente = provider.LeggiUtenteCorrente();
            if (!RegolePassword.PasswordCorretta(utente, pwdAttuale.Password))
            {
                MessageBox.Show("Password attuale errata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (pwdNuova.Password != pwdConferma.Password)
            {
                MessageBox.Show("La conferma non corrisponde alla nuova password", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Verifica returns null when the password passes; otherwise it returns the message to
            // show.
            string errore = RegolePassword.Verifica(pwdNuova.Password, provider.GetRegolePassword());
            if (errore != null)
            {
                MessageBox.Show(errore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Saved only after all three checks have passed; each failure returns early and leaves
            // the window open.
            utente.Password = pwdNuova.Password;
            provider.AggiornaUtenti(utente);
            DialogResult = true;
        }
    }
}
