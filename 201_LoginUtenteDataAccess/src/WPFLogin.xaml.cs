/*
 * Handles the login dialog. It finds the user by the typed code and checks the password. On
 * success it copies the user's settings into InfoGlobali before the dialog closes with a true
 * result. When RegolePassword.DaCambiare says the password is expired or missing, the password
 * change window must also end with a true result, or the login window stays open.
 */
using System;
using System.Windows;
using Libreria;
using LoginUtente.DataAccess;
using LoginUtente.Model;

namespace LoginUtente
{
    /// <summary>
    /// Accesso al programma: riconosce l'utente e la sua password, fa cambiare la password scaduta
    /// e carica nelle informazioni globali l'utente, il suo profilo e il modulo di partenza.
    /// </summary>
    public partial class WPFLogin : Window
    {
        private readonly LoginProvider provider = new LoginProvider();

        public WPFLogin()
        {
            InitializeComponent();
            // A start-up user is filled in, so focus goes straight to the password box.
            if (!string.IsNullOrEmpty(InfoGlobali.UtentePartenza))
            {
                txtUtente.Text = InfoGlobali.UtentePartenza;
                pwdPassword.Focus();
            }
        }

        public bool? MostraDialog()
        {
            return ShowDialog();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Spaces around the typed code are ignored; an unknown code stops here with the fields
            // left as typed.
            Utenti utente = provider.GetUtente(txtUtente.Text.Trim());
            if (utente == null)
            {
                MessageBox.Show("Utente non riconosciuto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (!RegolePassword.PasswordCorretta(utente, pwdPassword.Password))
            {
                MessageBox.Show("Password errata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                // Only the password box is cleared on a wrong password; the user code stays for
                // the next try.
                pwdPassword.Clear();
                return;
            }

            // The globals are set before any password change, so they stay set even when the
            // change window is cancelled and the login remains open.
            ImpostaUtente(utente);

            if (RegolePassword.DaCambiare(utente, DateTime.Today, InfoGlobali.swPasswordObbligatoria))
            {
                MessageBox.Show("Password scaduta o mancante: impostare una nuova password", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                var cambio = new WPFCambioPassword();
                // A cancelled or closed change window returns without setting DialogResult, so the
                // login window stays open.
                if (cambio.ShowDialog() != true)
                    return;
            }

            DialogResult = true;
        }

        private void ImpostaUtente(Utenti utente)
        {
            InfoGlobali.CodiceUtente = utente.Codice;
            InfoGlobali.DescrizioneUtente = utente.Descrizione;
            InfoGlobali.ProfiloUtente = utente.Profilo;
            InfoGlobali.ModuloUtente = utente.Modulo ?? 0;
            InfoGlobali.ModuloUtente = provider.GetModuloAvvio();
            InfoGlobali.TecnicoUtente = utente.IdTecnico;
            InfoGlobali.TipoRicercaAnagrafica = utente.TipoRicercaAnagrafica;
            InfoGlobali.GruppoCorrente = utente.GruppoCorrente;
            InfoGlobali.IdAziendaCorrente = utente.IdAziendaCorrente;
            InfoGlobali.IdAttivitaCorrente = utente.IdAttivitaCorrente;
            // Month and year are copied only when the user has them; otherwise the globals keep
            // their earlier values.
            if (utente.MeseCorrente.HasValue) InfoGlobali.MeseCorrente = utente.MeseCorrente.Value;
            if (utente.AnnoCorrente.HasValue) InfoGlobali.AnnoCorrente = utente.AnnoCorrente.Value;
            InfoGlobali.AbilitazioneUpdate = utente.AbilitazioneUpdate;
            InfoGlobali.swMagModificaDocContabilizzato = utente.swMagModificaDocContabilizzato;
            InfoGlobali.swMagVenditaSottocosto = utente.swMagVenditaSottocosto;
        }
    }
}
