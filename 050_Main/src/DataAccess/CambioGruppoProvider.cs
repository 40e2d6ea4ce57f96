/*
 * Builds the list of SQL Server databases the current user may switch to, and saves the chosen
 * one. CaricaDati loads the licence's group rules from gruppilicenza. It then lists the server's
 * databases through SMO, first with the default connection and, if that fails, with SQL Server
 * authentication. caricalistadb keeps the databases whose names contain the product prefix and
 * passes the group rules. GetDatabase reloads everything before it returns the list.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Main.Model;
using Microsoft.SqlServer.Management.Common;
using Microsoft.SqlServer.Management.Smo;

namespace Main.DataAccess
{
    class CambioGruppoProvider
    {
        #region Costruttore

        public CambioGruppoProvider()
        {
            CaricaDati();
        }

        #endregion

        #region Metodi e Funzioni

        private void CaricaDati()
        {
            using (LibreriaSystemContext DBC = new LibreriaSystemContext())
            {
                // This list is never cleared, so every reload appends the rules again. The filter
                // only tests whether matching rows exist, so duplicates do not change the result.
                foreach (Libreria.Model.gruppilicenza item in DBC.gruppilicenza)
                    listagruppilicenza.Add(item);
            }

            // Cleared so that each reload rebuilds the database list from scratch.
            listadatabase.Clear();
            Server server = new Server(InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL);
            try
            {
                caricalistadb(server.Databases);
            }
            catch (Exception)
            {
                // Any failure of the default connection, including the enumeration itself,
                // triggers the retry. A second failure is only shown in a message box and leaves
                // the list empty.
                try
                {
                    ServerConnection serverConnection = new ServerConnection(InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL, "sa", "<password>");
                    server = new Server(serverConnection);
                    caricalistadb(server.Databases);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }
        }

        private void caricalistadb(DatabaseCollection collezione)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            foreach (Database db in collezione)
            {
                if (db.Name.IndexOf("ZENRELOR_") == -1)
                    continue;

                bool cod = true;

                // The displayed name is what follows the prefix length. The system and file
                // databases are never offered.
                string nome = db.Name.Substring("ZENRELOR_".Length);
                if (nome.ToUpper() == "SYSTEM" || nome.ToUpper() == "FILES")
                    cod = false;

                if (listagruppilicenza.Count() != 0)
                {
                    // Licence-wide rules (empty Utente) act as an allow-list when any exist, and
                    // NomeGruppo is compared case-insensitively to the full database name,
                    // including the prefix. Because this is an else-if, the per-user allow-list
                    // still applies to databases that pass the licence-wide rule. For example, if
                    // the licence allows A and B and the user allows only A, B is dropped.
                    if (listagruppilicenza.Count(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty(x.Utente)) != 0 && listagruppilicenza.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty(x.Utente) && x.NomeGruppo.ToLower() == db.Name.ToLower()) == null)
                        cod = false;
                    else if (listagruppilicenza.Count(x => x.LicenzaUso == LicenzaUso && !string.IsNullOrEmpty(x.Utente) && x.Utente.ToLower() == InfoGlobali.CodiceUtente.ToLower()) != 0 && listagruppilicenza.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && !string.IsNullOrEmpty(x.Utente) && x.Utente.ToLower() == InfoGlobali.CodiceUtente.ToLower() && x.NomeGruppo.ToLower() == db.Name.ToLower()) == null)
                        cod = false;
                }

                if (cod)
                {
                    Main.Model.CambioGruppo.Database d = new Main.Model.CambioGruppo.Database();
                    d.Nome = nome;
                    listadatabase.Add(d);
                }
            }
        }

        public List<Main.Model.CambioGruppo.Database> GetDatabase()
        {
            CaricaDati();
            return listadatabase;
        }

        /// <summary>
        /// Matches the stored current database against the stripped names. The result is null if
        /// that database was filtered out.
        /// </summary>
        public Main.Model.CambioGruppo.Database GetDatabaseCorrente()
        {
            return listadatabase.FirstOrDefault(x => x.Nome == InfoGlobali.DatabaseCorrente);
        }

        public void AggiornaUtenti()
        {
            using (LibreriaSystemContext DBS = new LibreriaSystemContext())
            {
                utenti q = DBS.utenti.FirstOrDefault(c => c.LicenzaUso == LicenzaUso && c.Codice == InfoGlobali.CodiceUtente);
                if (q != null)
                {
                    q.GruppoCorrente = InfoGlobali.DatabaseCorrente;
                    DBS.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Runs a trivial query against aziende in LibreriaDBContext and reports false on any
        /// exception. The database checked is whatever that context connects to.
        /// </summary>
        internal static bool CheckEsistenzaDB(string databaseCorrente)
        {
            bool esistedb = true;

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                try
                {
                    aziende az = DB.aziende.FirstOrDefault();
                }
                catch (InvalidOperationException)
                {
                    esistedb = false;
                }
                catch (Exception)
                {
                    esistedb = false;
                }
            }
            return esistedb;
        }

        #endregion

        #region Variabili Globali

        private ObservableCollection<gruppilicenza> listagruppilicenza = new ObservableCollection<gruppilicenza>();
        private int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
        private List<Main.Model.CambioGruppo.Database> listadatabase = new List<Main.Model.CambioGruppo.Database>();

        #endregion
    }
}
