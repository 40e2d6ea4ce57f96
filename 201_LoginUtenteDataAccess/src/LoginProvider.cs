/*
 * Loads the user accounts for the current usage licence, together with each account's profile and
 * modules, and serves them to the login code as Utenti objects. The constructor fills an in-memory
 * list once, and the list and lookup methods work only on that cached list. Reading the current
 * user and saving a password change go back to the database, and they filter on the same
 * LicenzaUso value the load ended with. Separate queries return the startup module id and the
 * password rules, each defaulting when no row is found.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LoginUtente.Model;
using Microsoft.EntityFrameworkCore;

namespace LoginUtente.DataAccess
{
    public class LoginProvider
    {
        /// <summary>
        /// Set before the constructor body runs, so CaricaUtenti sees it, and it may then change it
        /// to 9999 or null.
        /// </summary>
        int? LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
        /// <summary>
        /// Cache filled once by CaricaUtenti; it is not reloaded later.
        /// </summary>
        List<Utenti> lUtenti = new List<Utenti>();

        public LoginProvider()
        {
            CaricaUtenti();
        }

        private void CaricaUtenti()
        {
            // In debug mode the accounts under licence 9999 are loaded instead of the configured
            // licence.
            if (InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;

            using (var db = new LibreriaSystemContext())
            {
                // Both includes are needed because PrendiDatiUtenti reads fields from profili and
                // from the profile's data.
                var QUtente = db.utenti.Include(x => x.profili).Include(x => x.profili.moduli).Where(x => x.LicenzaUso == LicenzaUso);

                //Metto in lettura tutti gli utenti e il profilo associato
                foreach (var item in QUtente)
                {
                    lUtenti.Add(PrendiDatiUtenti(item));
                }

                //Se non presente attribuisco a ADMIN il profilo di amministratore (senza licenza: l'utente corrente si rilegge lì)
                if (lUtenti.Count() == 0)
                {
                    // Fallback used only when the licence has no accounts: it takes the unlicensed
                    // account whose code is "admin" in any case. First throws
                    // InvalidOperationException if there is no such row.
                    var item = db.utenti.Include(x => x.profili).Include(x => x.profili.moduli).Where(x => x.LicenzaUso == null && x.Codice.ToLower() == "admin").First();
                    lUtenti.Add(PrendiDatiUtenti(item));
                    // Switches the field to null so that LeggiUtenteCorrente and AggiornaUtenti
                    // look up unlicensed rows, which matches the account just loaded.
                    LicenzaUso = null;
                }
            }
        }

        public List<Utenti> GetUtenti()
        {
            // Returns a new list, so callers that add or remove entries do not change the cache.
            var dati = lUtenti.Select(prof => prof).ToList();
            return dati;
        }

        public Utenti GetUtente(string filtro)
        {
            // Case-insensitive match on Codice, so "Admin" finds "ADMIN". Returns null when no
            // user matches.
            Utenti pr = lUtenti.Where(ul => ul.Codice.ToUpper() == filtro.ToUpper()).FirstOrDefault();
            return pr;
        }

        public Utenti LeggiUtenteCorrente()
        {
            using (var db = new LibreriaSystemContext())
            {
                // Reads fresh from the database instead of the cache. Codice must match
                // InfoGlobali.CodiceUtente exactly, and First throws if no row matches.
                var item = db.utenti.Include(x=>x.profili)
                    .Include(x => x.profili.moduli)
                    .Where(c => c.LicenzaUso == LicenzaUso && c.Codice == InfoGlobali.CodiceUtente).First();

                return PrendiDatiUtenti(item);
            }
        }

        /// <summary>
        /// Copies the account fields and the profile-derived ones (id, default module, permission
        /// switches). item.profili must be loaded, so callers include it in their query.
        /// </summary>
        private Utenti PrendiDatiUtenti(Libreria.Model.utenti item)
        {
            Utenti nc = new Utenti();
            nc.Codice = item.Codice;
            nc.Descrizione = item.Descrizione;
            nc.Password = item.Password;
            nc.ValiditaPassword = item.ValiditaPassword;
            nc.ScadenzaPassword = item.ScadenzaPassword;
            nc.DataPassword = item.DataPassword;
            nc.Profilo = item.profili.Id;
            nc.Modulo = item.profili.ModuloPredefinito;
            nc.IdTecnico = item.IdTecnico;
            nc.TipoRicercaAnagrafica = item.TipoRicercaAnagrafica;
            nc.GruppoCorrente = item.GruppoCorrente;
            nc.IdAziendaCorrente = item.IdAziendaCorrente;
            nc.IdAttivitaCorrente = item.IdAttivitaCorrente;
            nc.MeseCorrente = item.MeseCorrente;
            nc.AnnoCorrente = item.AnnoCorrente;
            nc.AbilitazioneUpdate = item.profili.AbilitazioneUpdate;
            nc.swMagModificaDocContabilizzato = item.profili.swMagModificaDocContabilizzato;
            nc.swMagVenditaSottocosto = item.profili.swMagVenditaSottocosto;

            return nc;
        }

    public void AggiornaUtenti(Utenti utente)
        {
            using (var db = new LibreriaSystemContext())
            {
                // Updates the current user's row, not one chosen by utente; only its password is
                // used.
                Libreria.Model.utenti item = db.utenti.Where(c => c.LicenzaUso == LicenzaUso && c.Codice == InfoGlobali.CodiceUtente).First();
                item.Password = utente.Password.Trim();

                //Rinnovo scadenza password
                if (item.ScadenzaPassword != null)
                    item.ScadenzaPassword = null;
                item.DataPassword = DateTime.Today;
                db.SaveChanges();
            }
        }

        internal short GetModuloAvvio()
        {
            using (var db = new LibreriaSystemContext())
            {
                var item = db.moduli.Where(c => c.Sigla == InfoGlobali.ModuloAvvio).FirstOrDefault();

                // An unknown or unmatched startup code falls back to InfoGlobali.ModuloUtente.
                if (item == null)
                    return InfoGlobali.ModuloUtente;
                else
                    return item.Id;
            }
        }

        public Dgprocedura GetRegolePassword()
        {
            // This local hides the field, so the rules are read for the configured licence even
            // when debug mode or the admin fallback changed the field.
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            using (var db = new LibreriaSystemContext())
            {
                Libreria.Model.dgprocedura itemRegole = db.dgprocedura.Where(x => x.LicenzaUso == LicenzaUso).FirstOrDefault();
                Dgprocedura regole = new Dgprocedura();

                if (itemRegole != null)
                {
                    regole.LunghezzaMinimaPassword = itemRegole.LunghezzaMinimaPassword;
                    regole.PasswordLettereMaiuscole = itemRegole.PasswordLettereMaiuscole;
                    regole.PasswordLettereMinuscole = itemRegole.PasswordLettereMinuscole;
                    regole.PasswordNumeri = itemRegole.PasswordNumeri;
                    regole.PasswordCaratteriSpeciali = itemRegole.PasswordCaratteriSpeciali;
                    regole.PasswordMinimoRegole = itemRegole.PasswordMinimoRegole;
                }

                // Turns missing values into 0, so callers always get a number, whether the rules
                // row is absent or a single column is null.
                if ((regole.LunghezzaMinimaPassword == null) || (regole.LunghezzaMinimaPassword == 0)) regole.LunghezzaMinimaPassword = 0;
                if ((regole.PasswordLettereMaiuscole == null) || (regole.PasswordLettereMaiuscole == 0)) regole.PasswordLettereMaiuscole = 0;
                if ((regole.PasswordLettereMinuscole == null) || (regole.PasswordLettereMinuscole == 0)) regole.PasswordLettereMinuscole = 0;
                if ((regole.PasswordNumeri == null) || (regole.PasswordNumeri == 0)) regole.PasswordNumeri = 0;
                if ((regole.PasswordCaratteriSpeciali == null) || (regole.PasswordCaratteriSpeciali == 0)) regole.PasswordCaratteriSpeciali = 0;
                if ((regole.PasswordMinimoRegole == null) || (regole.PasswordMinimoRegole == 0)) regole.PasswordMinimoRegole = 0;

                return regole;
            }
        }
    }
}
