using System;
using System.Linq;
using LoginUtente.Model;

namespace LoginUtente
{
    /// <summary>
    /// Regole del login: riconoscimento della password, scadenza e regole di composizione fissate
    /// nei dati della procedura.
    /// </summary>
    public static class RegolePassword
    {
        /// <summary>La password digitata è quella dell'utente (una password mai impostata vale vuota).</summary>
        public static bool PasswordCorretta(Utenti utente, string password)
        {
            return (utente.Password ?? string.Empty).Trim() == (password ?? string.Empty).Trim();
        }

        /// <summary>
        /// La password va cambiata: la data di scadenza fissata è raggiunta, o sono passati i giorni
        /// di validità dall'ultima modifica, o la password è obbligatoria e l'utente non ne ha.
        /// </summary>
        public static bool DaCambiare(Utenti utente, DateTime oggi, bool passwordobbligatoria)
        {
            if (passwordobbligatoria && string.IsNullOrWhiteSpace(utente.Password))
                return true;
            if (utente.ScadenzaPassword.HasValue && utente.ScadenzaPassword.Value.Date <= oggi.Date)
                return true;
            if (utente.ValiditaPassword.HasValue && utente.ValiditaPassword.Value > 0)
            {
                if (!utente.DataPassword.HasValue)
                    return true;
                if (utente.DataPassword.Value.Date.AddDays(utente.ValiditaPassword.Value) <= oggi.Date)
                    return true;
            }
            return false;
        }

        /// <summary>
        /// Controlla la nuova password con le regole della procedura: la lunghezza minima, e almeno
        /// PasswordMinimoRegole delle regole attive (lettere maiuscole, minuscole, numeri, caratteri
        /// speciali, ciascuna con il suo numero minimo). Restituisce il messaggio d'errore, o null.
        /// </summary>
        public static string Verifica(string password, Dgprocedura regole)
        {
            password = password ?? string.Empty;

            if (password.Length < (regole.LunghezzaMinimaPassword ?? 0))
                return "La password deve essere lunga almeno " + regole.LunghezzaMinimaPassword + " caratteri";

            int attive = 0, rispettate = 0;
            Conta(regole.PasswordLettereMaiuscole, password.Count(char.IsUpper), ref attive, ref rispettate);
            Conta(regole.PasswordLettereMinuscole, password.Count(char.IsLower), ref attive, ref rispettate);
            Conta(regole.PasswordNumeri, password.Count(char.IsDigit), ref attive, ref rispettate);
            Conta(regole.PasswordCaratteriSpeciali, password.Count(c => !char.IsLetterOrDigit(c)), ref attive, ref rispettate);

            if (attive > 0 && rispettate < (regole.PasswordMinimoRegole ?? 0))
                return "La password deve rispettare almeno " + regole.PasswordMinimoRegole + " regole di composizione";

            return null;
        }

        private static void Conta(byte? richiesti, int presenti, ref int attive, ref int rispettate)
        {
            if (richiesti == null || richiesti == 0) return;
            attive++;
            if (presenti >= richiesti) rispettate++;
        }
    }
}
