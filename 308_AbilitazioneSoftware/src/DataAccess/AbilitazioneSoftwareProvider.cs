/*
 * Reads and writes licence, module activation, user and database-group data through
 * LibreriaSystemContext, and lists SQL Server databases through SMO. Each method opens and
 * disposes its own context and saves its own changes, so no state is kept between calls; several
 * methods take the current licence number from InfoGlobali.LicenzaUso. GetDatiCliente builds a
 * Cliente with its modules and expiries for one year. AggiornaDatiCliente writes the customer, the
 * active module set and that year's per-module rows back, and on a licence change downloads
 * earlier years from the activation web service and stores them through RegistraModuliAnno. The
 * remaining methods renumber, delete or list licence rows and the database-group links whose
 * stored names carry the "ZENRELOR_" prefix.
 */
using AbilitazioneSoftware.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using System.Windows;
using Microsoft.SqlServer.Management.Common;
using Microsoft.SqlServer.Management.Smo;
using Controlli;
using Libreria;
using Microsoft.EntityFrameworkCore;
using LibreriaWS;
using System.Collections.Generic;
using System;
using System.Linq;
using Libreria.Model;
using Moduli = AbilitazioneSoftware.Model.Moduli;

namespace AbilitazioneSoftware.DataAccess
{
    /// <summary>
    /// Has no fields; every method creates its own LibreriaSystemContext, so an instance carries
    /// nothing between calls.
    /// </summary>
    public class AbilitazioneSoftwareProvider
    {
        public AbilitazioneSoftwareProvider()
        {
        }

        /// <summary>
        /// Without a cliente row for the current licence, the result keeps default customer fields
        /// but still gets Seriale and the module list. Modules with id 1 or 100 are left out. For
        /// each other module, expiry and quantity come from its row for anno, except that an expiry
        /// of 31 December of anno is left unset. Without a row for anno, the expiry of the newest
        /// earlier year is used and Quantita stays at its default. Example: anno 2024 with rows
        /// only for 2021 and 2023 gives the 2023 expiry.
        /// </summary>
        public Cliente GetDatiCliente(int anno)
        {
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            Cliente datiCliente = new Cliente();
            cliente c;
            using (var Context = new LibreriaSystemContext())
            {
                c = Context.cliente.FirstOrDefault(x => x.LicenzaUso == licenzauso);
                if (c != null)
                {
                    datiCliente.IdCliente = c.Id;
                    datiCliente.RagionprineVane = c.RagionprineVane;
                    datiCliente.LicenzaUso = c.LicenzaUso;
                    datiCliente.NrPostazioni = c.NrPostazioni;
                    datiCliente.NumeroCedoliniAnno = c.NumeroCedoliniAnno;
                    datiCliente.NumeroAziendeGaeDocumenti = c.NumeroAziendeGaeDocumenti;
                    datiCliente.Attivazione = c.Attivazione;
                }
                // The serial read from HardDriveInfo becomes Seriale even when no cliente row was
                // found.
                HardDriveInfo hrd = new HardDriveInfo();
                datiCliente.Seriale = hrd.SerialZENRELOR;
                //utilizzo questo periodo per assegnare il seriale all attivazione
                if (string.IsNullOrEmpty(datiCliente.Seriale))
                {
                    if (c != null)
                    {
                        // An empty serial blanks the stored activation serial and saves it at
                        // once; the serial is then read again with a new HardDriveInfo and may
                        // still be empty.
                        c.SerialeAttivazione = string.Empty;
                        Context.SaveChanges();
                    }
                    hrd = new HardDriveInfo();
                    datiCliente.Seriale = hrd.SerialZENRELOR;
                }

                datiCliente.ListaModuli = new List<Moduli>();
                // Include loads each module definition and all its yearly rows together, so the
                // year lookups below run on the loaded collection.
                foreach (var modulo in Context.moduliattivi.Include("moduli").Include("moduliattivianno").Where(x => x.LicenzaUso == licenzauso))
                {
                    if (modulo.moduli.Id != 1 && modulo.moduli.Id != 100)
                    {
                        Moduli m = new Moduli();
                        m.Id = modulo.moduli.Id;
                        m.Descrizione = modulo.moduli.Descrizione;
                        m.Selezionato = false;
                        moduliattivianno mdan = modulo.moduliattivianno.FirstOrDefault(x => x.Anno == anno);
                        if (mdan != null)
                        {
                            // Example: anno 2024 with DataScadenza 31/12/2024 leaves
                            // m.DataScadenza unset, while 30/06/2024 is copied.
                            if (mdan.DataScadenza != new DateTime(anno, 12, 31))
                                m.DataScadenza = mdan.DataScadenza;
                            m.Quantita = mdan.Quantita;
                        }
                        else
                        {
                            mdan = modulo.moduliattivianno.Where(a => a.Anno < anno).OrderByDescending(o => o.Anno).FirstOrDefault();
                            if (mdan != null) m.DataScadenza = mdan.DataScadenza;
                        }
                        datiCliente.ListaModuli.Add(m);
                    }
                }
            }
            return datiCliente;
        }


        /// <summary>
        /// listaModuli holds the module ids to keep active, and listamodulianno holds the rows to
        /// store for annoAttivazione. Steps run in this order: update or create the cliente row,
        /// clear module expiries, delete this year's rows, remove deselected modules, add missing
        /// ones, insert the new yearly rows, and, on a licence change, import earlier years.
        /// </summary>
        internal void AggiornaDatiCliente(Cliente ClienteCorrente, int[] listaModuli, int annoAttivazione, List<LibreriaWS.WSAttivazioni.ModuliAnno> listamodulianno, int licenzaprecedente)
        {
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            cliente c;
            using (var Context = new LibreriaSystemContext())
            {
                c = null;
                //questo l uso in caso di cambio licenza
                if (licenzaprecedente != 0)
                     c = Context.cliente.FirstOrDefault(x => x.LicenzaUso == licenzaprecedente);
                if (c == null)
                    c = Context.cliente.FirstOrDefault(x => x.LicenzaUso == licenzauso);
                if (c == null)
                {
                    // A new row gets Id 0 as a marker for the insert branch below, and requires a
                    // password.
                    c = new cliente();
                    c.Id = 0;
                    c.swPasswordObbligatoria = true;
                }
                c.LicenzaUso = ClienteCorrente.LicenzaUso;
                c.RagionprineVane = ClienteCorrente.RagionprineVane;
                c.NrPostazioni = ClienteCorrente.NrPostazioni;
                c.Attivazione = ClienteCorrente.Attivazione;
                c.SerialeAttivazione = ClienteCorrente.Seriale;
                c.swCloud = ClienteCorrente.swCloud;

                // The new Id is the highest existing Id plus one, or 1 on an empty table, cast to
                // byte: ids 1 and 3 give 4.
                if (c.Id == 0)
                {
                    if (Context.cliente.Count() == 0)
                        c.Id = 1;
                    else
                        c.Id = (byte)(Context.cliente.OrderByDescending(o => o.Id).First().Id + 1);
                    Context.cliente.Add(c);
                }

                // Clears DataScadenza on every moduli row except id 1, not only on modules of this
                // licence.
                foreach (var modulo in Context.moduli)
                {
                    if (modulo.Id != 1)
                        modulo.DataScadenza = null;
                }

                // Deletes this licence's rows for annoAttivazione one at a time, saving after
                // each, until none is left; rows of other years stay.
                while (Context.moduliattivianno.Include("moduliattivi").FirstOrDefault(x => x.moduliattivi.LicenzaUso == licenzauso && x.Anno == annoAttivazione) != null)
                {
                    Context.Remove<moduliattivianno>(Context.moduliattivianno.Include("moduliattivi").FirstOrDefault(x => x.moduliattivi.LicenzaUso == licenzauso && x.Anno == annoAttivazione));
                    Context.SaveChanges();
                }
                var listamoduliattivi = Context.moduliattivi.Where(modulo => modulo.LicenzaUso == licenzauso).Select(modulo => modulo.IdModulo).ToList();
                // Ids of modules that still have a yearly row in any remaining year.
                var listamoduliattivianno = Context.moduliattivianno.Include("moduliattivi").Distinct().Where(modulo => modulo.moduliattivi.LicenzaUso == licenzauso).Select(modulo => modulo.moduliattivi.IdModulo).ToList();

                foreach (int idmodulo in listamoduliattivi)
                {
                    // A module is removed only when it is neither selected nor referenced by a
                    // remaining yearly row: module 5 deselected but with a 2023 row stays active.
                    if (!listaModuli.Contains(idmodulo) && !listamoduliattivianno.Contains((byte)idmodulo))
                    {
                        var m = Context.moduliattivi.First(x => x.LicenzaUso == licenzauso && x.IdModulo == idmodulo);
                        Context.moduliattivi.Remove(m);
                    }
                }
                Context.SaveChanges();
                // Adds a moduliattivi row for each selected id that lacks one; existing rows are
                // left as they are.
                for (int i = 0; i < listaModuli.Length; i++)
                {
                    byte idmodulo = (byte)listaModuli[i];
                    moduliattivi ma = Context.moduliattivi.FirstOrDefault(x => x.LicenzaUso == licenzauso && x.IdModulo == idmodulo);
                    if (ma == null)
                    {
                        ma = new moduliattivi();
                        ma.IdModulo = idmodulo;
                        ma.LicenzaUso = licenzauso;
                        Context.moduliattivi.Add(ma);
                    }
                }
                // The lookup below queries the database, so the rows added above must be saved
                // first for it to find them and read their Id.
                Context.SaveChanges();

                foreach (var item in listamodulianno)
                {
                    var modulo = Context.moduliattivi.FirstOrDefault(x => x.LicenzaUso == licenzauso && x.IdModulo == item.IdModulo);
                    moduliattivianno ma = new moduliattivianno { Anno = annoAttivazione, IdModuliAttivi = modulo.Id, Quantita = item.Quantita, DataScadenza = item.DataScadenza };
                    // CheckSum is the Base64 of the UTF-8 text formed by module id, the short date
                    // in the current culture and Quantita through ToInt. Example: module 7,
                    // 31/12/2024 in an Italian culture and quantity 3 give "731/12/20243" before
                    // encoding.
                    string s = item.IdModulo.ToString() + ma.DataScadenza.ToShortDateString() + ma.Quantita.ToInt().ToString();
                    byte[] data = System.Text.Encoding.UTF8.GetBytes(s);
                    ma.CheckSum = Convert.ToBase64String(data);
                    Context.moduliattivianno.Add(ma);
                }

                Context.SaveChanges();
                // Runs whenever the saved licence differs from licenzaprecedente, including when
                // licenzaprecedente is 0. Each year from 2012 up to annoAttivazione minus one is
                // downloaded for InfoGlobali.LicenzaUso and stored; a failure for one year is
                // ignored and the loop goes on.
                if (licenzaprecedente != ClienteCorrente.LicenzaUso)
                {
                    var proxywsattivazioni = EndPoints.CreaIstanzaWSAttivazioni();

                    //carico i moduli anni di base e li importo
                    for (int anno = 2012; anno < annoAttivazione; anno++)
                    {
                        try
                        {
                            List<LibreriaWS.WSAttivazioni.ModuliAnno> listamoduliannoweb = new List<LibreriaWS.WSAttivazioni.ModuliAnno>(proxywsattivazioni.ScaricaModuliAnno(Convert.ToInt32(InfoGlobali.LicenzaUso), anno));
                            RegistraModuliAnno(Convert.ToInt32(InfoGlobali.LicenzaUso), anno, listamoduliannoweb);
                        }
                        catch (Exception)
                        {
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Assigns licenzauso to release rows whose licence is null or 0, to the first user whose
        /// code is "admin" in any letter case, and to the first dgprocedura row with licence 9999,
        /// all in one save.
        /// </summary>
        internal void AggiornaReleaseVuota(int licenzauso)
        {
            using (var Context = new LibreriaSystemContext())
            {
                foreach (var r in Context.releaseprg.Where(x => x.LicenzaUso == null || x.LicenzaUso == 0))
                    r.LicenzaUso = licenzauso;
                var u =  Context.utenti.FirstOrDefault(x => x.Codice.ToLower() == "admin");
                if (u != null) u.LicenzaUso = licenzauso;
                var p = Context.dgprocedura.FirstOrDefault(x => x.LicenzaUso == 9999);
                if (p != null) p.LicenzaUso = licenzauso;
                Context.SaveChanges();
            }
        }
        /// <summary>
        /// Moves data from licenzaprecedente to licenzauso. The first cliente and dgprocedura rows
        /// and every matching utenti, profili, accessi, logaccessi, releaseprg and formule row are
        /// renumbered, while lock rows and module rows of the old licence are deleted. Everything
        /// is saved before the web service call, so a failing call leaves the local changes in
        /// place.
        /// </summary>
        internal void AggiornaLicenza(int licenzaprecedente, int licenzauso)
        {
            using (var Context = new LibreriaSystemContext())
            {
                var c = Context.cliente.FirstOrDefault(x => x.LicenzaUso == licenzaprecedente);
                if (c != null)
                    c.LicenzaUso = licenzauso;
                var p = Context.dgprocedura.FirstOrDefault(x => x.LicenzaUso == licenzaprecedente);
                if (p != null)
                    p.LicenzaUso = licenzauso;
                foreach (var u in Context.utenti.Where(x => x.LicenzaUso == licenzaprecedente))
                    u.LicenzaUso = licenzauso;
                foreach (var u in Context.profili.Where(x => x.LicenzaUso == licenzaprecedente))
                    u.LicenzaUso = licenzauso;

                foreach (var u in Context.accessi.Where(x => x.LicenzaUso == licenzaprecedente))
                    u.LicenzaUso = licenzauso;

                foreach (var u in Context.logaccessi.Where(x => x.LicenzaUso == licenzaprecedente))
                    u.LicenzaUso = licenzauso;

                // ToList loads the rows before removal, so the query is not enumerated while
                // entities are being removed.
                foreach (var t in Context.locktabella.Where(x => x.LicenzaUso == licenzaprecedente).ToList())
                    Context.locktabella.Remove(t);

                foreach (var u in Context.releaseprg.Where(x => x.LicenzaUso == licenzaprecedente))
                    u.LicenzaUso = licenzauso;

                foreach(var f  in Context.formule.Where(x => x.LicenzaUso == licenzaprecedente))
                    f.LicenzaUso = licenzauso;
                
                // Yearly rows are queued for removal before the moduliattivi rows they point to,
                // and both go in the same save.
                foreach (var ma in Context.moduliattivianno.Include("moduliattivi").Where(x => x.moduliattivi.LicenzaUso == licenzaprecedente).ToList())
                    Context.moduliattivianno.Remove(ma);

                foreach (var ma in Context.moduliattivi.Where(x => x.LicenzaUso == licenzaprecedente).ToList())
                    Context.moduliattivi.Remove(ma);
                   
                Context.SaveChanges();

                var proxywsattivazioni = EndPoints.CreaIstanzaWSAttivazioni();
                proxywsattivazioni.CambiaLicenzaFormule(licenzaprecedente, licenzauso);
            }
        }

        /// <summary>
        /// Adds a row for anno for each downloaded module that has an active moduliattivi row under
        /// licenzauso; others are skipped. Existing rows for that year are not removed, and the
        /// checksum is built as in AggiornaDatiCliente. Changes are saved after each item.
        /// </summary>
        private void RegistraModuliAnno(int licenzauso, int anno, List<LibreriaWS.WSAttivazioni.ModuliAnno> listamoduliannoweb)
        {
            using (var Context = new LibreriaSystemContext())
            {
                foreach (var ma in listamoduliannoweb)
                {
                    var modulo = Context.moduliattivi.FirstOrDefault(x => x.LicenzaUso == licenzauso && x.IdModulo == ma.IdModulo);
                    if (modulo != null)
                    {
                        moduliattivianno pmoduliatti = new Libreria.Model.moduliattivianno { IdModuliAttivi = modulo.Id, Anno = anno, Quantita = ma.Quantita, DataScadenza = ma.DataScadenza };
                        string s = ma.IdModulo.ToString() + pmoduliatti.DataScadenza.ToShortDateString() + pmoduliatti.Quantita.ToInt().ToString();
                        byte[] data = System.Text.Encoding.UTF8.GetBytes(s);
                        pmoduliatti.CheckSum = Convert.ToBase64String(data);
                        Context.moduliattivianno.Add(pmoduliatti);
                    }
                    Context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Gives one entry per cliente row, active or not, with the number of gruppilicenza rows
        /// for its licence, whether linked to a user or not.
        /// </summary>
        internal ObservableCollection<AbilitazioneSoftware.Model.Licenze> CaricaLicenze()
        {
            ObservableCollection<AbilitazioneSoftware.Model.Licenze> ls = new ObservableCollection<AbilitazioneSoftware.Model.Licenze>();
            using (var Context = new LibreriaSystemContext())
            {
                //tutte le licenze quelle attive e no
                var l = Context.cliente.Select(Tlic => new { cliente = Tlic, gruppi = Context.gruppilicenza.Where(Tg => (Tg.LicenzaUso == Tlic.LicenzaUso)).Select(Tg => new { gruppo = Tg }).ToList() }).ToList();

                foreach (var licenza in l)
                {
                    AbilitazioneSoftware.Model.Licenze l1 = new AbilitazioneSoftware.Model.Licenze();
                    l1.LicenzaUso = licenza.cliente.LicenzaUso.ToString();
                    l1.Descrizione = licenza.cliente.RagionprineVane;
                    l1.NumeroGruppi = 0;
                    foreach (var g in licenza.gruppi)
                        l1.NumeroGruppi += 1;
                    ls.Add(l1);
                }
            }
            return ls;
        }

        /// <summary>
        /// Deletes every row tied to the licence across the listed tables in a single save;
        /// dependent rows such as yearly modules, module profiles and menu profiles are queued
        /// before their parents. A null string converts to licence 0.
        /// </summary>
        internal void CancellaLicenza(string licenzaUso)
        {
            int licenzauso = Convert.ToInt32(licenzaUso);
            using (var Context = new LibreriaSystemContext())
            {
                Context.RemoveRange(Context.gruppilicenza.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.moduliattivianno.Where(w => (w.moduliattivi.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.moduliattivi.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.accessi.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.dgprocedura.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.locktabella.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.logaccessi.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.utenti.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.moduliprofili.Where(w => (w.profili.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.menuprofili.Where(w => (w.profili.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.profili.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.releaseprg.Where(w => (w.LicenzaUso == licenzauso)));
                Context.RemoveRange(Context.cliente.Where(w => (w.LicenzaUso == licenzauso)));
                Context.SaveChanges();
            }
        }

        internal ObservableCollection<AbilitazioneSoftware.Model.Gruppo> CaricaDatabase()
        {
            ObservableCollection<AbilitazioneSoftware.Model.Gruppo> l = new ObservableCollection<AbilitazioneSoftware.Model.Gruppo>();
            // Server and instance name are joined with a backslash, as in "host\instance".
            var server = new Server(InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL);
            try
            {
                // The first attempt uses the Server's default connection; any exception, including
                // one raised while enumerating Databases, leads to the retry below.
                l = caricalistadb(server.Databases);
            }
            catch (Exception)
            {
                try
                {
                    // The retry connects with an explicit SQL Server login; if that also fails,
                    // the message is shown and the empty collection is returned.
                    var sqlcon = new ServerConnection(InfoGlobali.IndirizzoServer + "\\" + InfoGlobali.NomeIstanzaSQL, "sa", "PASSWORD_PLACEHOLDER");
                    server = new Server(sqlcon);
                    l = caricalistadb(server.Databases);
                }
                catch (Exception ex)
                {

                    MessageBox.Show(ex.Message);
                }
            }
            return l;
        }


        /// <summary>
        /// Lists groups linked to the licence itself, whose Utente is null. The first nine
        /// characters, the length of the prefix, are dropped from each stored name without checking
        /// it.
        /// </summary>
        internal ObservableCollection<Model.Gruppo> CaricaDatabaseLicenza(string licenzaUso)
        {
            int licenzauso = Convert.ToInt32(licenzaUso);
            ObservableCollection<AbilitazioneSoftware.Model.Gruppo> l = new ObservableCollection<AbilitazioneSoftware.Model.Gruppo>();
            using (var Context = new LibreriaSystemContext())
            {
                foreach (var gruppo in Context.gruppilicenza.Where(x => x.LicenzaUso == licenzauso && x.Utente == null))
                    l.Add(new Gruppo { Nome = gruppo.NomeGruppo.Substring("ZENRELOR_".Length) });
            }
            return l;
        }

        /// <summary>
        /// Keeps databases whose name contains "ZENRELOR_" and drops the first prefix-length
        /// characters from the name. SYSTEM and FILES are excluded in any letter case:
        /// "ZENRELOR_Ditta1" gives "Ditta1", while "ZENRELOR_system" is skipped.
        /// </summary>
        private ObservableCollection<AbilitazioneSoftware.Model.Gruppo> caricalistadb(DatabaseCollection collezione)
        {
            ObservableCollection<AbilitazioneSoftware.Model.Gruppo> l = new ObservableCollection<AbilitazioneSoftware.Model.Gruppo>();
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            foreach (Database dt in collezione)
            {
                if (dt.Name.IndexOf("ZENRELOR_") != -1)
                {
                    bool aggiungi = true;
                    string nome = dt.Name.Substring("ZENRELOR_".Length);
                    if (nome.ToUpper() == "SYSTEM" || nome.ToUpper() == "FILES")
                        aggiungi = false;
                    if (aggiungi == true)
                        l.Add(new Gruppo { Nome = nome });
                }
            }
            return l;
        }


        /// <summary>
        /// Always inserts a new link with the prefixed name, with no check for an existing one; a
        /// null utente makes it a licence-level link listed by CaricaDatabaseLicenza.
        /// </summary>
        internal void AggiornaGruppoLicenza(string licenzaUso, string nome, string utente)
        {
            using (var Context = new LibreriaSystemContext())
            {
                var gruppilicenza = new Libreria.Model.gruppilicenza { LicenzaUso = Convert.ToInt32(licenzaUso), NomeGruppo = "ZENRELOR_" + nome, Utente = utente };
                Context.gruppilicenza.Add(gruppilicenza);
                Context.SaveChanges();
            }
        }

        /// <summary>
        /// A null utente matches only licence-level links, and otherwise only that user's link. The
        /// first match is removed; with no match, nothing is saved.
        /// </summary>
        internal void CancellaGruppoLicenza(string licenzaUso, string nome, string utente)
        {
            int licuso = Convert.ToInt32(licenzaUso);
            using (var Context = new LibreriaSystemContext())
            {
                Libreria.Model.gruppilicenza gruppilicenza;
                if (utente == null)
                    gruppilicenza = Context.gruppilicenza.FirstOrDefault(x => x.LicenzaUso == licuso && x.NomeGruppo == "ZENRELOR_" + nome && x.Utente == null);
                else
                    gruppilicenza = Context.gruppilicenza.FirstOrDefault(x => x.LicenzaUso == licuso && x.NomeGruppo == "ZENRELOR_" + nome && x.Utente == utente);
                if (gruppilicenza != null)
                {
                    Context.gruppilicenza.Remove(gruppilicenza);
                    Context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Lists the groups linked to the given user under the licence, with the prefix length
        /// dropped from each name as in CaricaDatabaseLicenza.
        /// </summary>
        internal ObservableCollection<Model.Gruppo> CaricaDatabaseUtente(string licenzaUso, string utenteCorrente)
        {
            int licenzauso = Convert.ToInt32(licenzaUso);
            ObservableCollection<AbilitazioneSoftware.Model.Gruppo> l = new ObservableCollection<AbilitazioneSoftware.Model.Gruppo>();

            using (var Context = new LibreriaSystemContext())
            {
                foreach (var gruppo in Context.gruppilicenza.Where(x => x.LicenzaUso == licenzauso && x.Utente == utenteCorrente))
                    l.Add(new Gruppo { Nome = gruppo.NomeGruppo.Substring("ZENRELOR_".Length) });
            }
            return l;
        }

        /// <summary>
        /// Returns code and description of each user stored under the licence.
        /// </summary>
        internal ObservableCollection<Model.Utenti> CaricaUtenti(string licenzaUso)
        {
            int licenzauso = Convert.ToInt32(licenzaUso);
            ObservableCollection<Utenti> listaUtenti = new ObservableCollection<Utenti>();
            using (var Context = new LibreriaSystemContext())
            {
                foreach (var gruppo in Context.utenti.Where(x => x.LicenzaUso == licenzauso))
                    listaUtenti.Add(new Utenti { Codice = gruppo.Codice, Descrizione = gruppo.Descrizione});
            }
            return listaUtenti;
        }
    }
}
