/*
 * Exercises the static rules of RegolePassword on users built in memory. Passwords match case by
 * case, and a missing password counts as empty. A change is required by a fixed expiry, or by days
 * of validity counted from the last change. New passwords are checked against the length and
 * character rules in Dgprocedura. Today is passed in, so the date checks do not depend on the
 * clock.
 */
using System;
using LoginUtente;
using LoginUtente.Model;

namespace Main.Tests
{
    public class LoginTests
    {
        /// <summary>
        /// Arguments left out stay null, so each test sets only the field it checks.
        /// </summary>
        private static Utenti Utente(string password, short? validita = null, DateTime? data = null, DateTime? scadenza = null)
            => new Utenti { Codice = "MARIO", Password = password, ValiditaPassword = validita, DataPassword = data, ScadenzaPassword = scadenza };

        [Fact]
        public void Login_riconosce_la_password_dell_utente()
        {
            Assert.True(RegolePassword.PasswordCorretta(Utente("Segreta1"), "Segreta1"));
            // A password that differs only in case is refused.
            Assert.False(RegolePassword.PasswordCorretta(Utente("Segreta1"), "segreta1"));
        }

        [Fact]
        public void Una_password_mai_impostata_vale_vuota()
        {
            Assert.True(RegolePassword.PasswordCorretta(Utente(null), ""));
        }

        [Theory]
        [InlineData("2026-12-14", true)]   // scadenza fissata raggiunta
        [InlineData("2026-12-15", false)]  // scadenza ancora da venire
        public void La_scadenza_fissata_chiede_il_cambio(string scadenza, bool dacambiare)
        {
            // An expiry equal to today counts as reached; one day later it does not.
            var oggi = new DateTime(2026, 12, 14);
            Assert.Equal(dacambiare, RegolePassword.DaCambiare(Utente("x", scadenza: DateTime.Parse(scadenza)), oggi, false));
        }

        [Theory]
        [InlineData(30, "2026-11-14", true)]   // 30 giorni passati
        [InlineData(30, "2026-11-15", false)]  // 29 giorni
        [InlineData(0, "2020-01-01", false)]   // nessuna validità
        public void I_giorni_di_validita_chiedono_il_cambio(short validita, string data, bool dacambiare)
        {
            // With 30 days of validity, a change 30 days ago requires a new password and one 29
            // days ago does not; a validity of 0 turns the check off.
            var oggi = new DateTime(2026, 12, 14);
            Assert.Equal(dacambiare, RegolePassword.DaCambiare(Utente("x", validita, DateTime.Parse(data)), oggi, false));
        }

        [Fact]
        public void Con_validita_e_senza_data_di_modifica_la_password_va_cambiata()
        {
            // Validity without a change date counts as expired.
            Assert.True(RegolePassword.DaCambiare(Utente("x", 30, null), new DateTime(2026, 12, 14), false));
        }

        [Theory]
        [InlineData(true, true)]
        [InlineData(false, false)]
        public void Senza_password_il_cambio_dipende_dall_obbligo(bool obbligatoria, bool dacambiare)
        {
            // With an empty password, the result follows the third argument alone.
            Assert.Equal(dacambiare, RegolePassword.DaCambiare(Utente(""), new DateTime(2026, 12, 14), obbligatoria));
        }

        private static Dgprocedura Regole(byte lunghezza, byte maiuscole, byte minuscole, byte numeri, byte speciali, byte minimo)
            => new Dgprocedura
            {
                LunghezzaMinimaPassword = lunghezza, PasswordLettereMaiuscole = maiuscole, PasswordLettereMinuscole = minuscole,
                PasswordNumeri = numeri, PasswordCaratteriSpeciali = speciali, PasswordMinimoRegole = minimo
            };

        [Fact]
        public void La_password_piu_corta_del_minimo_e_rifiutata()
        {
            // Verifica returns null for an accepted password and something non-null for a refused
            // one.
            Assert.NotNull(RegolePassword.Verifica("Ab1", Regole(8, 0, 0, 0, 0, 0)));
            Assert.Null(RegolePassword.Verifica("Abcdefg1", Regole(8, 0, 0, 0, 0, 0)));
        }

        [Theory]
        [InlineData("abcdefgh", false)]  // solo minuscole: una regola su tre
        [InlineData("abcdefg1", true)]   // minuscole e numero: due su tre
        [InlineData("ABCDEFG1", true)]   // maiuscole e numero: due su tre
        public void Servono_almeno_le_regole_minime(string password, bool valida)
        {
            // Asks for one upper, one lower and one digit, with at least two of these rules met;
            // "abcdefgh" meets only the lower-case rule.
            var regole = Regole(0, 1, 1, 1, 0, 2);
            Assert.Equal(valida, RegolePassword.Verifica(password, regole) == null);
        }

        [Fact]
        public void Il_numero_di_caratteri_richiesto_per_tipo_conta()
        {
            var regole = Regole(0, 0, 0, 3, 1, 2);
            // Three digits and one special character meet both counted rules; "ab12!" has only two
            // digits, so the digit rule fails.
            Assert.Null(RegolePassword.Verifica("ab123!", regole));
            Assert.NotNull(RegolePassword.Verifica("ab12!", regole));
        }
    }
}
