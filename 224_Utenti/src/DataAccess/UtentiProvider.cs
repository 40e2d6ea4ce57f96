/*
 * Reads and writes users and user profiles for the current licence through the Libreria data
 * context, and links users to SQL Server databases through licence group rows. Every query and
 * insert in the user and profile methods is filtered or stamped with the licence number held in
 * the LicenzaUso field. GetUtenti and GetProfili refill the same collection instances on each call
 * rather than creating new ones. CaricaDatabase lists the matching databases on the server over
 * SMO and marks those the user already has group rows for. AggiornaGruppi then rewrites that
 * user's group rows from a list of databases.
 */
using Libreria;
using Microsoft.EntityFrameworkCore;
using Microsoft.SqlServer.Management.Common;
using Microsoft.SqlServer.Management.Smo;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Utenti.Model;

namespace Utenti.DataAccess
{
    public class UtentiProvider
    {
        /// <summary>
        /// Read once when the provider is created; the constructor replaces it with 9999 in debug
        /// mode, so debug runs see only rows stamped 9999.
        /// </summary>
        int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
        /// <summary>
        /// Shared instance returned by GetProfili; each call clears and refills it, so anything
        /// already bound to it sees the new content.
        /// </summary>
        ObservableCollection<ProfiloUtenti> LProfili= new ObservableCollection<ProfiloUtenti>();
        /// <summary>
        /// Shared instance returned by GetUtenti, cleared and refilled on each call.
        /// </summary>
        ObservableCollection<Model.Utenti> LUtenti = new ObservableCollection<Model.Utenti>();

        public UtentiProvider() 
        {
            if (InfoGlobali.ModalitaDebug == true)
                LicenzaUso = 9999;
        }

        public ObservableCollection<Model.Utenti> GetUtenti()
        {
            LUtenti.Clear();
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                Model.Utenti Utente;

                foreach (var item in db.utenti.Include("profili").Where(x => x.LicenzaUso == LicenzaUso))
                {
                    // Skips the admin account whatever its casing, so "Admin" and "ADMIN" are left
                    // out as well.
                    if (item.Codice.ToLower() != "admin")
                    {
                        Utente = new Model.Utenti();
                        Utente.Id = item.Id;
                        Utente.Codice = item.Codice;
                        Utente.Descrizione = item.Descrizione;
                        Utente.DataPassword = item.DataPassword;
                        Utente.ValiditaPassword = item.ValiditaPassword;
                        Utente.ScadenzaPassword = item.ScadenzaPassword;
                        // Relies on the profili navigation loaded by Include above.
                        Utente.IdProfilo = item.profili.Id;
                        Utente.DescrizProfilo = item.profili.Descrizione;
                        Utente.swAbilitatoApp = item.swAbilitatoApp;
                        Utente.swDisabilitaModificaEventi = item.swDisabilitaModificaEventi;
                        Utente.swDisabilitaModificaPrezzi = item.swDisabilitaModificaPrezzi;
                        Utente.Password = item.Password;
                        LUtenti.Add(Utente);
                    }
                }
            }
            return LUtenti;
        }

        /// <summary>
        /// Loads only profiles with Id greater than 1, so ids 1 and below never reach the list.
        /// </summary>
        public ObservableCollection<ProfiloUtenti> GetProfili()
        {
            LProfili.Clear();
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                ProfiloUtenti Profilo;

                //carico i profili

                foreach (var item in db.profili.Where(z => z.LicenzaUso==LicenzaUso && z.Id>1))
                {
                    Profilo = new ProfiloUtenti();

                    Profilo.Id = item.Id;
                    Profilo.Descrizione = item.Descrizione;
                    LProfili.Add(Profilo);
                }
            }
            return LProfili;
        }

        public bool Aggiorna(Model.Utenti Utente)
        {
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                // Inserts or updates, matching on Codice within the licence, so the user's code is
                // the key.
                var Reg =db.utenti.FirstOrDefault(z => z.LicenzaUso == LicenzaUso && z.Codice == Utente.Codice);

                if (Reg == null)
                {
                    // Codice and LicenzaUso are set only on a new row and are never changed on an
                    // existing one.
                    Reg = new Libreria.Model.utenti();
                    Reg.Codice = Utente.Codice;
                    Reg.LicenzaUso = LicenzaUso;
                    db.utenti.Add(Reg);
                }

                Reg.Descrizione = Utente.Descrizione;
                Reg.DataPassword = Utente.DataPassword;
                Reg.ValiditaPassword = Utente.ValiditaPassword;
                Reg.ScadenzaPassword = Utente.ScadenzaPassword;
                // When the chosen profile id does not exist under this licence, FirstOrDefault
                // yields null and the user is saved with no profile.
                Reg.profili = db.profili.FirstOrDefault(z=> z.LicenzaUso == LicenzaUso && z.Id==Utente.IdProfilo);
                Reg.swAbilitatoApp = Utente.swAbilitatoApp;
                Reg.swDisabilitaModificaEventi = Utente.swDisabilitaModificaEventi;
                Reg.swDisabilitaModificaPrezzi = Utente.swDisabilitaModificaPrezzi;
                Reg.Password = Utente.Password;

                // Returns GestioneDB.Salvadati's result for the pending changes.
                return GestioneDB.Salvadati(db);
            }
        }

        public bool Cancella(Model.Utenti Utente)
        {
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                var Reg = db.utenti.FirstOrDefault(z => z.LicenzaUso == LicenzaUso && z.Codice == Utente.Codice);

                // When no user matches, nothing is removed, but Salvadati is still called.
                if (Reg != null)
                {
                    db.Remove(Reg);
                }

                return GestioneDB.Salvadati(db);
            }
        }

        #region Database

        internal ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaDatabase(string codiceutente)
        {
            //ritrovo tutti i database
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> listadatabase;

            // Server built from address and instance name, e.g. "HOST\INST", with no login given.
            Server server = new Server(InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL);

            try
            {
                // Enumerating Databases is what opens the connection, so a connection failure
                // surfaces here and triggers the retry below.
                listadatabase = caricalistadb(server.Databases);
            }
            catch (Exception)
            {
                //ProvoaConnettermi con User -SA
                try
                {
                    // Second attempt uses an explicit SQL login; if it fails too, the error
                    // message is shown and null is returned.
                    ServerConnection Connessione = new ServerConnection(InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL, "sa", "<SA_PASSWORD>");
                    server = new Server(Connessione);
                    listadatabase = caricalistadb(server.Databases);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message.ToString());
                    return null;
                }
            }

            // Uses InfoGlobali.LicenzaUso directly rather than the field, so the debug value 9999
            // does not apply here.
            var licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                foreach (var item in db.gruppilicenza.Where(x => x.LicenzaUso == licenzauso && x.Utente == codiceutente))
                {
                    // Database "ZENRELOR_ABC" gives Codice "ABC"; a group row named "ZENRELOR_ABC"
                    // for this user marks it selected.
                    var trovato = listadatabase.FirstOrDefault(x => "ZENRELOR_" + x.Codice == item.NomeGruppo);
                    if (trovato != null)
                        trovato.Selezionato = true;
                }
            }


            return listadatabase;
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> caricalistadb(DatabaseCollection collezione)
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> collezionedatabase = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();

            var licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            foreach (Database dbrif in collezione)
            {
                // Keeps names that contain the prefix; the code is the text after the prefix's
                // length.
                if (dbrif.Name.IndexOf("ZENRELOR_") != -1)
                {
                    bool continuo = true;

                    string codicedb = dbrif.Name.Substring("ZENRELOR_".Length);

                    // Excludes SYSTEM and FILES without regard to case.
                    if (codicedb.ToUpper() == "SYSTEM" || codicedb.ToUpper() == "FILES")
                        continuo = false;

                    if (continuo)
                        collezionedatabase.Add(new Libreria.GestioneTabelle.Tabelle { Codice = codicedb });
                }
            }
            return collezionedatabase;
        }

        internal void AggiornaGruppi(string codiceutente, ObservableCollection<Libreria.GestioneTabelle.Tabelle> listadatabase)
        {
            var LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                // Removes the user's existing group rows one at a time, saving after each, until
                // none remain for this licence.
                while (db.gruppilicenza.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && x.Utente == codiceutente) != null)
                {
                    db.Remove(db.gruppilicenza.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && x.Utente == codiceutente));
                    db.SaveChanges();
                }

                // Adds one row for every entry in the list passed in; Selezionato is not checked.
                foreach (var item in listadatabase)
                {
                    //Aggiorno i databse su cui ho l'accesso
                    var gruppolicenza = new Libreria.Model.gruppilicenza() { LicenzaUso = LicenzaUso, NomeGruppo = "ZENRELOR_" + item.Codice, Utente = codiceutente };
                    db.gruppilicenza.Add(gruppolicenza);

                }
                // Saves the new rows together after the old ones have already been deleted and
                // saved.
                db.SaveChanges();

            }
        }

        #endregion

    }

}
