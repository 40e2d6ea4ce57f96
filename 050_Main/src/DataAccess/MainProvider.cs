/*
 * Reads menus, user profiles, licence, release and payroll data from the system database and from
 * company databases, and exchanges some of it with the activation web service. The constructor
 * loads three menu and profile lists once into private fields, and the instance getters later
 * return copies of them. The static methods each open their own context, read or update one record
 * keyed by the licence number in InfoGlobali, and close it again. Other methods pack
 * channel-manager and receipt-printer settings into pipe-separated strings, list companies whose
 * ledger and payslip totals differ, and report payslip counts per database and year.
 */
using System;
using System.Linq;
using System.Windows;
using System.Data.SqlClient;
using System.Threading.Tasks;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;
using Microsoft.SqlServer.Management.Smo;
using LibreriaWS.Models;

using Libreria;
using Libreria.Model;
using Main.Model;
using Aggiornamenti = Main.Model.Aggiornamenti;
using Libreria.DataContext;

namespace Main.DataAccess
{
    /// <summary>
    /// Caches menu data for the current user profile when it is constructed. It also groups static
    /// helpers that each work on their own short-lived database context, so they need no instance.
    /// </summary>
    public class MainProvider
    {
        /// <summary>
        /// Filled only by CaricaMenu in the constructor, so later database changes are not seen
        /// until a new provider is created.
        /// </summary>
        private List<Model.ZENRELORMenuProfilo> lZENRELORMenuProfilo = new List<Model.ZENRELORMenuProfilo>();
        private List<Model.ZENRELORMenu> lZENRELORMenu = new List<Model.ZENRELORMenu>();
        private List<Model.ZENRELORModuliProfili> lZENRELORModuliProfili = new List<Model.ZENRELORModuliProfili>();

        public MainProvider()
        {
            // Fills all three cached lists before any getter can be called, so the getters never
            // need to touch the database.
            CaricaMenu();
        }

        #region All'inizio caricamento menu e profili

        //     All'inizio - Non ha le subdivisioni delle sigle clienti ma tanto il tutto lo usano per visualizzare il menu
        //     caricamento menu e profili
        private void CaricaMenu()
        {
            // Each of the three loads uses its own context, which is disposed before the next one
            // opens.
            using (LibreriaSystemContext sysc = new LibreriaSystemContext())
            {
                // Every menu and profile pair is loaded, not just the current profile's, so
                // GetZENRELORMenuProfilo returns rows for all profiles.
                var vmenup = sysc.menuprofili.Include("tabmenu").Include("profili");
                foreach (Libreria.Model.menuprofili originale in vmenup)
                {
                    ZENRELORMenuProfilo prof = new ZENRELORMenuProfilo();
                    // The Id stored here is the menu entry's Id, not the Id of the menuprofili
                    // row, so it can be matched against ZENRELORMenu.Id.
                    prof.Id = originale.tabmenu.Id;
                    prof.Abilitato = originale.Status;
                    prof.IdProfilo = originale.profili.Id;
                    lZENRELORMenuProfilo.Add(prof);
                }
            }

            using (LibreriaSystemContext sysc = new LibreriaSystemContext())
            {
                var vMenu = sysc.tabmenu.Include("moduli").Include("programmi");
                foreach (Libreria.Model.tabmenu personaOriginale in vMenu)
                {
                    ZENRELORMenu persona = new ZENRELORMenu();
                    persona.Id = personaOriginale.Id;
                    persona.IdModulo = personaOriginale.moduli.Id;
                    persona.IdParent = personaOriginale.IdParent;
                    persona.TipoRichiamo = false;
                    // Turns the nullable flag into a plain bool, so a NULL Separatore becomes
                    // false.
                    persona.Separatore = personaOriginale.Separatore == true ? true : false;
                    // Entries with no program keep IdProgramma, icon, tooltip and path unset and
                    // TipoRichiamo false.
                    if (personaOriginale.programmi != null)
                    {
                        persona.IdProgramma = personaOriginale.programmi.Id;
                        persona.Icona = personaOriginale.programmi.Icona;
                        persona.Tooltip = personaOriginale.programmi.Tooltip;
                        persona.NomeAssembly = personaOriginale.programmi.NomeAssembly;
                        // Outside debug mode both branches build the same path, the current
                        // directory plus NomeAssembly and ".dll". The folder only matters for the
                        // debug path, where it sits between PathDebug and the assembly's own
                        // project folder.
                        if (!string.IsNullOrEmpty(personaOriginale.programmi.Cartella))
                        {
                            persona.PathAssembly = Environment.CurrentDirectory.ToString() + "\\" + personaOriginale.programmi.NomeAssembly + ".dll";
                            if (InfoGlobali.ModalitaDebug)
                            {
                                // Assembles current directory + PathDebug + Cartella + "\" +
                                // NomeAssembly + "\bin\debug\" + Framework + NomeAssembly +
                                // ".dll". No separator is added around PathDebug or Framework, so
                                // those values must carry their own backslashes.
                                string pathex = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + personaOriginale.programmi.Cartella + "\\" + personaOriginale.programmi.NomeAssembly + "\\bin\\debug\\" + InfoGlobali.Framework + personaOriginale.programmi.NomeAssembly + ".dll";
                                persona.PathAssembly = pathex;
                            }
                        }
                        else
                        {
                            persona.PathAssembly = Environment.CurrentDirectory.ToString() + "\\" + personaOriginale.programmi.NomeAssembly + ".dll";
                            if (InfoGlobali.ModalitaDebug)
                            {
                                string pathex = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + personaOriginale.programmi.NomeAssembly + "\\bin\\debug\\" + InfoGlobali.Framework + personaOriginale.programmi.NomeAssembly + ".dll";
                                persona.PathAssembly = pathex;
                            }
                            // TipoRichiamo becomes true only for programs with no folder. It stays
                            // false for programs with a folder and for entries with no program.
                            persona.TipoRichiamo = true;
                        }
                    }
                    persona.Ordine = personaOriginale.Ordine;
                    // Changes '&' to '_', the character WPF menu headers use to mark an access
                    // key.
                    persona.Descrizione = personaOriginale.Descrizione.Replace("&", "_").Replace("?", "à");
                    lZENRELORMenu.Add(persona);
                }
            }

            using (LibreriaSystemContext sysc = new LibreriaSystemContext())
            {
                // Keeps only the current user's profile and only modules with IdModulo below 100.
                var mModProf = sysc.moduliprofili.Include("moduli").Include("profili").Where(c => c.profili.Id == InfoGlobali.ProfiloUtente && c.IdModulo < 100);
                foreach (Libreria.Model.moduliprofili originale in mModProf)
                {
                    ZENRELORModuliProfili mod = new ZENRELORModuliProfili();
                    mod.Id = originale.moduli.Id;
                    mod.Sigla = originale.moduli.Sigla;
                    mod.Descrizione = originale.moduli.Descrizione;
                    mod.Icona = originale.moduli.Icona;
                    lZENRELORModuliProfili.Add(mod);
                }
            }
        }

        #endregion

        /// <summary>
        /// Returns false when a client row exists for this licence and its last backup is more than
        /// seven days old. It returns true when there is no such row or the backup is recent. For
        /// example, a copy made eight days ago is older than now minus seven days, so the result is
        /// false; one made six days ago gives true.
        /// </summary>
        internal bool ControlloBackup()
        {
            // Convert.ToInt32 throws if LicenzaUso is not numeric. A null string gives 0.
            int LicenzaUso = System.Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);

            bool valore;
            using (LibreriaSystemContext sysc = new LibreriaSystemContext())
            {
                cliente tcliente = sysc.cliente.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);
                if (tcliente == null)
                {
                    valore = true;
                }
                else
                {
                    // A missing last-backup date is first set to now and saved, so a client never
                    // passes the check on bridator first run by default.
                    if (FunzioniNumeriche.IsNullOrZero(tcliente.DataUltimaCopia))
                    {
                        tcliente.DataUltimaCopia = DateTime.Now;
                        // Saving here means the reset date is stored, so the seven-day window then
                        // counts from this run.
                        sysc.SaveChanges();
                    }
                    DateTime settimanapassata = DateTime.Now.AddDays(-7);
                    if (settimanapassata > tcliente.DataUltimaCopia)
                    {
                        valore = false;
                    }
                    else
                    {
                        valore = true;
                    }
                }
            }
            return valore;
        }

        /// <summary>
        /// Returns the stored last notification number for this licence, or 0 when the field is
        /// NULL. It pairs with PutUltimaNotifica, which writes the same field.
        /// </summary>
        internal static int GetUltimaNotifica()
        {
            int valore = 0;
            int licenzauso = int.Parse(Libreria.InfoGlobali.LicenzaUso);
            // In debug mode both this method and PutUltimaNotifica use the dgprocedura row with
            // licence 9999 instead of the real one.
            if (InfoGlobali.ModalitaDebug) licenzauso = 9999;

            using (LibreriaSystemContext sysc = new LibreriaSystemContext())
            {
                dgprocedura tpro = sysc.dgprocedura.FirstOrDefault(x => x.LicenzaUso == licenzauso);
                if (tpro.UltimaNotifica.HasValue) valore = tpro.UltimaNotifica.Value;
            }

            return valore;
        }

        /// <summary>
        /// Stores ultimoid as the last notification number on the licence's dgprocedura row, so the
        /// next GetUltimaNotifica returns it.
        /// </summary>
        public static void PutUltimaNotifica(int ultimoid)
        {
            int licenzauso = int.Parse(Libreria.InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug) licenzauso = 9999;

            using (LibreriaSystemContext sysc = new LibreriaSystemContext())
            {
                dgprocedura tpro = sysc.dgprocedura.FirstOrDefault(x => x.LicenzaUso == licenzauso);
                tpro.UltimaNotifica = ultimoid;
                sysc.SaveChanges();
            }
        }

        /// <summary>
        /// Returns a new list each time, so callers can add or remove items without changing the
        /// cached list.
        /// </summary>
        public List<ZENRELORMenuProfilo> GetZENRELORMenuProfilo()
        {
            List<ZENRELORMenuProfilo> products = lZENRELORMenuProfilo.Select(prof => prof).ToList();
            return products;
        }

        public List<ZENRELORMenu> GetZENRELORMenu()
        {
            List<ZENRELORMenu> products = lZENRELORMenu.Select(prof => prof).ToList();
            return products;
        }

        public List<ZENRELORModuliProfili> GetZENRELORModuliProfili()
        {
            // Unlike the other two getters, this one sorts by module Id.
            List<ZENRELORModuliProfili> products = lZENRELORModuliProfili.OrderBy(prof => prof.Id).ToList();
            return products;
        }

        /// <summary>
        /// Syncs the current company name with the registry and clears the current company and
        /// activity ids when their rows no longer exist. Nothing is done when no company is
        /// selected.
        /// </summary>
        internal static void CtrAziendaAttivitaCorrente()
        {
            if (InfoGlobali.IdAziendaCorrente.HasValue)
            {
                //controllo se la IdAziendaCorrente è in anagrafica, questo controllo è utile se si cancellava una azienda in anagrafica e nessuno più poteva lavorare nel programma in quanto come Azienda corrente c'era la cancellata.
                using (LibreriaDBContext dc = new LibreriaDBContext())
                {
                    // Looks up the company's registry name through the join. A null result means
                    // the company or its registry row is gone.
                    string valore = (from Taziende in dc.aziende
                                     join Tanagr in dc.anagrafica on Taziende.IdAnagrafica equals Tanagr.Id
                                     where Taziende.Id == InfoGlobali.IdAziendaCorrente
                                     select Tanagr.RagionprineVane).FirstOrDefault();
                    if (valore != null)
                        InfoGlobali.AziendaCorrente = valore;
                    else
                    {
                        //cancello l'azienda in quanto non è più in archivio
                        InfoGlobali.AziendaCorrente = string.Empty;
                        InfoGlobali.IdAziendaCorrente = null;
                        InfoGlobali.IdAttivitaCorrente = null;
                    }
                    // Runs after the company check, so a company that was just cleared also clears
                    // the activity. An activity Id with no aziendeattivita row is cleared too.
                    aziendeattivita tatt = dc.aziendeattivita.FirstOrDefault(c => c.Id == InfoGlobali.IdAttivitaCorrente);
                    if (tatt == null) InfoGlobali.IdAttivitaCorrente = null;
                }
            }
        }

        /// <summary>
        /// Finds a program by assembly name or, when swricercaalias is true, by alias first. In
        /// alias mode the fallback matches the assembly name only for programs with no alias. For
        /// example, a program named "abc" with alias "xyz" is found by "xyz" but not by "abc".
        /// Returns null when nothing matches.
        /// </summary>
        public static programmi GetProgramma(string nomeprogramma, bool swricercaalias)
        {
            programmi prog = null;
            using (LibreriaSystemContext dc1 = new LibreriaSystemContext())
            {
                if (!swricercaalias)
                {
                    prog = dc1.programmi.FirstOrDefault(x => x.NomeAssembly == nomeprogramma);
                }
                else
                {
                    prog = dc1.programmi.FirstOrDefault(x => x.Alias == nomeprogramma);
                    if (prog == null)
                        prog = dc1.programmi.FirstOrDefault(x => x.NomeAssembly == nomeprogramma && string.IsNullOrEmpty(x.Alias));
                }
            }

            return prog;
        }

        /// <summary>
        /// Tells whether the current profile may run a program. Programs that no menu entry points
        /// to are allowed. Programs in the menu are allowed only if at least one of their profile
        /// rows for this profile has Status true; a NULL Status counts as false.
        /// </summary>
        public static bool GetctrAutorizzazione(int idprogramma)
        {
            bool retorno = false;

            using (LibreriaSystemContext dc = new LibreriaSystemContext())
            {
                // Each result pairs a menu entry with just its menuprofili rows for the user's
                // profile, so the inner loop looks only at that profile.
                var vmenu = from Tmenu in dc.tabmenu
                            where Tmenu.IdProgramma == idprogramma
                            select new { menu = Tmenu, menuprofili = Tmenu.menuprofili.Where(Tmp => Tmp.IdProfilo == InfoGlobali.ProfiloUtente) };

                // A program not linked to any menu entry is always allowed. Otherwise at least one
                // of bridator entries must be enabled for the user's profile.
                if (vmenu == null || vmenu.Count() == 0)
                {
                    retorno = true;
                }
                else
                {
                    foreach (var Tcodice in vmenu)
                    {
                        foreach (menuprofili Tmp in Tcodice.menuprofili)
                        {
                            if (Tmp.Status.GetValueOrDefault()) retorno = true;
                        }
                    }

                }
            }

            return retorno;
        }

        /// <summary>
        /// Returns the alias of the program whose assembly name is "clu", or "clu" itself when the
        /// alias is blank. First throws if no such program row exists.
        /// </summary>
        public static string NomeAlias()
        {
            string valore = "clu";
            using (LibreriaSystemContext dc = new LibreriaSystemContext())
            {
                programmi prg = dc.programmi.First(x => x.NomeAssembly == valore);
                if (!string.IsNullOrWhiteSpace(prg.Alias)) valore = prg.Alias;
            }
            return valore;
        }

        public static void AggiornaAlias(string valore)
        {
            // An empty string is stored as NULL, so NomeAlias then falls back to "clu". A
            // whitespace-only value is stored as it is, but NomeAlias still treats it as blank.
            if (valore == string.Empty) valore = null;
            using (LibreriaSystemContext dc = new LibreriaSystemContext())
            {
                programmi prg = dc.programmi.First(x => x.NomeAssembly == "clu");
                prg.Alias = valore;
                dc.SaveChanges();
            }
        }

        /// <summary>
        /// Records the installed version and time for this machine under the current licence. It
        /// updates the existing row or adds one if none exists.
        /// </summary>
        internal static void AggiornaReleaseClient(string versione)
        {
            string nomeutente = System.Environment.MachineName;
            // Licence 9000 records bridator release under the demo licence name instead of the machine
            // name.
            if (InfoGlobali.LicenzaUso == "9000") nomeutente = InfoGlobali.LicenzaDimostrativa;
            int LicenzaUso = System.Convert.ToInt32(InfoGlobali.LicenzaUso);

            using (LibreriaSystemContext dc = new LibreriaSystemContext())
            {
                // The user name is compared case-insensitively, so one machine keeps a single row
                // whatever the casing of the stored name.
                releaseprg treleaseprg = dc.releaseprg.FirstOrDefault(x => x.LicenzaUso == LicenzaUso && x.Username.ToLower() == nomeutente.ToLower() );
                if (treleaseprg == null)
                {
                    treleaseprg = new releaseprg();
                    treleaseprg.Username = nomeutente;
                    treleaseprg.LicenzaUso = LicenzaUso;
                    dc.releaseprg.Add(treleaseprg);
                }
                // Trim throws if versione is null.
                treleaseprg.Versione = versione.Trim();
                treleaseprg.DataInstallazione = DateTime.Now;
                dc.SaveChanges();
            }
        }

        /// <summary>
        /// Asks the activation service for the releases available to this licence, passing the
        /// licence-wide version, and returns them as a collection with every item already selected.
        /// </summary>
        public static ObservableCollection<Aggiornamenti> ElencoAggiornamenti()
        {
            int LicenzaUso = System.Convert.ToInt32(InfoGlobali.LicenzaUso);

            ObservableCollection<Aggiornamenti> Elenca = new ObservableCollection<Aggiornamenti>();

            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();

            string versione = string.Empty;
            using (LibreriaSystemContext dc = new LibreriaSystemContext())
            {
                // Reads only the licence-wide rows, those with an empty Username.
                // AggiornaReleaseClient always writes a machine or demo name, so it never produces
                // these rows. If several rows match, the last one read wins; with none, an empty
                // version is sent.
                IQueryable<releaseprg> treleaseprg = dc.releaseprg.Where(x => x.LicenzaUso == LicenzaUso && string.IsNullOrEmpty( x.Username ) );
                foreach (releaseprg item in treleaseprg)
                    versione = item.Versione.Trim();
            }
            List<LibreriaWS.WSAttivazioni.Aggiornamenti> tmpagg = new List<LibreriaWS.WSAttivazioni.Aggiornamenti>(ws.ElencoRelease(InfoGlobali.LicenzaUso, 12, versione));

            foreach (LibreriaWS.WSAttivazioni.Aggiornamenti item in tmpagg)
            {
                Aggiornamenti agg = new Aggiornamenti();
                LibreriaWS.WSAttivazioni.Aggiornamenti source = item;
                // CopiaProprieta copies the service item's properties onto the local Aggiornamenti
                // object, which lets the collection be bound to the UI.
                GestioneDB.CopiaProprieta(source, agg);
                // Every release starts selected, so all of them are included unless the user
                // clears some.
                agg.Selezionato = true;
                Elenca.Add(agg);
            }

            return Elenca;
        }

        /// <summary>
        /// Returns the technician with its registry name and type. On no match or on any exception
        /// it returns an empty Tecnico instead of null.
        /// </summary>
        static Tecnico GetTecnico(int idtecnico)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                try
                {
                    var dati = from tecnici in dc.tecnici
                               join anagrafica in dc.anagrafica on tecnici.IdAnagrafica equals anagrafica.Id
                               where tecnici.Id == idtecnico
                               select new { tecnico = tecnici, ragionprinevane = anagrafica.RagionprineVane };
                    var tecnico = dati.FirstOrDefault();
                    if (tecnico == null)
                        return new Tecnico();
                    else
                        return new Tecnico { Id = tecnico.tecnico.Id, Descrizione = tecnico.ragionprinevane, Tipo = tecnico.tecnico.Tipo };
                }
                catch (Exception)
                {
                    return new Tecnico();
                }
            }
        }

        /// <summary>
        /// Builds the link records sent to the activation service: one "CM" record for each
        /// accommodation row with a channel-manager type, then one "RT" record for each
        /// receipt-printer row with an RT type. Both loops share the counter conta, so RT records
        /// follow CM records in the array. Slots after the last one filled stay null.
        /// </summary>
        internal LibreriaWS.WSAttivazioni.DatiCollegamento[] LeggiDatiCollegamento()
        {
            LibreriaWS.WSAttivazioni.DatiCollegamento[] MyDatiCollegamento = new LibreriaWS.WSAttivazioni.DatiCollegamento[999];
            int conta = 0;
            using (LibreriaDBContext sysc = new LibreriaDBContext())
            {
                string sql = "select Id, TipoChannelManager, UtenteChannelManager,PasswordChannelManager, CodiceHotelChannelManager, sw2Vie from strutturericettive ";
                using (var cmd = sysc.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    // The connection comes from the context's DbConnection, which Entity Framework
                    // does not open on its own, so it is opened before ExecuteReader.
                    sysc.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // Rows with a NULL channel-manager type are skipped entirely and use
                            // no array slot.
                            if (!reader["TipoChannelManager"].Equals(DBNull.Value))
                            {
                                LibreriaWS.WSAttivazioni.DatiCollegamento dCol = new LibreriaWS.WSAttivazioni.DatiCollegamento();
                                dCol.LicenzaUso = InfoGlobali.LicenzaUso;
                                dCol.Tipo = "CM";
                                // The key is the accommodation Id as text, which ties the record
                                // back to its row.
                                dCol.Chiave = ((int)reader["Id"]).ToString();
                                // Valori is a pipe-separated record with a fixed field order:
                                // type|user|password|hotel code|two-way flag|. A NULL field leaves
                                // bridator slot empty, but the separator is always written, so
                                // positions stay stable.
                                dCol.Valori = ((string)reader["TipoChannelManager"]) + "|";
                                // For example, type "A", NULL user, password "p", hotel code "H"
                                // and sw2Vie true give "A||p|H|True|"; bool.ToString writes "True"
                                // or "False".
                                if (!reader["UtenteChannelManager"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + ((string)reader["UtenteChannelManager"]);
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["PasswordChannelManager"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + ((string)reader["PasswordChannelManager"]);
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["CodiceHotelChannelManager"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + ((string)reader["CodiceHotelChannelManager"]);
                                dCol.Valori = dCol.Valori + "|";
                                // Reads column 5 by ordinal, which is sw2Vie only while the select
                                // list keeps bridator current order.
                                if (!reader["sw2Vie"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + reader.GetBoolean(5).ToString();
                                dCol.Valori = dCol.Valori + "|";

                                MyDatiCollegamento[conta] = dCol;
                                conta = conta + 1;
                            }
                        }
                        reader.Close();
                    }
                }
            }
            // A second context runs the printer query after the first has been disposed. The
            // counter carries on from where the CM loop stopped.
            using (LibreriaDBContext sysc = new LibreriaDBContext())
            {
                string sql = "select Id, RTTipo, IdStrutturaRicettiva, Sezionale, RTMatricola, RTModello, RTIndirizzoIP, RTPorta, RTNumeroCopie, RTStampaQuantita, RTArrotondamento, RTswRidotto, RTswPausaCopiaInterna from stampantiruoli where Tipo='scontrino' ";
                using (var cmd = sysc.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    sysc.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // Only printers with a non-NULL RTTipo are sent. The query already
                            // limits rows to Tipo 'scontrino'.
                            if (!reader["RTTipo"].Equals(DBNull.Value))
                            {
                                LibreriaWS.WSAttivazioni.DatiCollegamento dCol = new LibreriaWS.WSAttivazioni.DatiCollegamento();
                                dCol.LicenzaUso = InfoGlobali.LicenzaUso;
                                dCol.Tipo = "RT";
                                // As with CM records, the key is the row Id. The Tipo "RT" keeps
                                // it apart from CM keys with the same number.
                                dCol.Chiave = ((int)reader["Id"]).ToString();
                                // RT record order:
                                // type|Str:structure|Sez:section|serial|model|IP|port||Copie:n|Qta|Arr|Ridotto|PCI|.
                                // Each flag word appears only when bridator bit is true.
                                dCol.Valori = ((string)reader["RTTipo"]) + "|";
                                if (!reader["IdStrutturaRicettiva"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + "Str:" + ((int)reader["IdStrutturaRicettiva"]).ToString();
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["Sezionale"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + "Sez:" + ((int)reader["Sezionale"]).ToString();
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["RTMatricola"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + ((string)reader["RTMatricola"]);
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["RTModello"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + ((string)reader["RTModello"]);
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["RTIndirizzoIP"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + ((string)reader["RTIndirizzoIP"]);
                                dCol.Valori = dCol.Valori + "|";
                                // The (string) cast requires RTPorta to be a text column.
                                if (!reader["RTPorta"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + ((string)reader["RTPorta"]);
                                dCol.Valori = dCol.Valori + "|";
                                // Adds a second separator with nothing between, which leaves the
                                // empty slot before the copies field.
                                dCol.Valori = dCol.Valori + "|";
                                // For example, type "T" with only 2 copies and rounding on gives
                                // "T||||||||Copie:2||Arr|||", thirteen pipes in all.
                                if (!reader["RTNumeroCopie"].Equals(DBNull.Value)) dCol.Valori = dCol.Valori + "Copie:" + ((int)reader["RTNumeroCopie"]).ToString();
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["RTStampaQuantita"].Equals(DBNull.Value)) { if (((bool)reader["RTStampaQuantita"]).ToString().ToUpper() == "TRUE") dCol.Valori = dCol.Valori + "Qta"; }
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["RTArrotondamento"].Equals(DBNull.Value)) { if (((bool)reader["RTArrotondamento"]).ToString().ToUpper() == "TRUE") dCol.Valori = dCol.Valori + "Arr"; }
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["RTswRidotto"].Equals(DBNull.Value)) { if (((bool)reader["RTswRidotto"]).ToString().ToUpper() == "TRUE") dCol.Valori = dCol.Valori + "Ridotto"; }
                                dCol.Valori = dCol.Valori + "|";
                                if (!reader["RTswPausaCopiaInterna"].Equals(DBNull.Value)) { if (((bool)reader["RTswPausaCopiaInterna"]).ToString().ToUpper() == "TRUE") dCol.Valori = dCol.Valori + "PCI"; }
                                dCol.Valori = dCol.Valori + "|";

                                MyDatiCollegamento[conta] = dCol;
                                conta = conta + 1;
                            }
                        }
                        reader.Close();
                    }
                }
            }


            return MyDatiCollegamento;
        }

        /// <summary>
        /// Returns the code and name of each company whose ledger total for the current year and
        /// month differs from the income tax withheld on that month's payslips. It returns an empty
        /// or partial list if the query fails.
        /// </summary>
        public List<Libreria.GestioneTabelle.Tabelle> PagheAnomalie()
        {
            List<Libreria.GestioneTabelle.Tabelle> lTabelle = new List<Libreria.GestioneTabelle.Tabelle>();

            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The batch drops any existing appoggio table and rebuilds it with SELECT INTO,
                // then reads from it. Each run therefore replaces the table's contents in the
                // database.
                string sqlElenco =
                    "IF EXISTS (SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'appoggio')";
                sqlElenco += " drop table appoggio ";
                // totalePC adds up valore2 - valore1 over the ledger detail lines in section 'SA',
                // row 30, for each company. totaleCED is a subquery adding up the withholdings on
                // that company's payslips for the matching month.
                sqlElenco += " select aziendeattivita.idaziende,totalePC = sum(valore2 - valore1),";
                sqlElenco +=
                    " totaleCED = (select sum(cedolinipiede.ritenutefiscali) from cedolinipiede";
                sqlElenco +=
                    " inner join cedolini on cedolini.id = cedolinipiede.idcedolini";
                sqlElenco +=
                    " inner join cedolinitipi on cedolinitipi.id = cedolini.idcedolinitipi";
                sqlElenco +=
                    " inner join rapportilavorovarianti on rapportilavorovarianti.id = cedolini.idrapportolavorovarianti";
                sqlElenco += " inner join qualifiche on qualifiche.id = rapportilavorovarianti.idqualifica";
                sqlElenco +=
                    " inner join rapportilavoro on rapportilavoro.id = rapportilavorovarianti.idrapportolavoro";
                sqlElenco += " inner join aziende on aziende.id = rapportilavoro.idazienda";
                sqlElenco += " inner join anagrafica on anagrafica.id = rapportilavoro.idanagrafica";
                sqlElenco += " where cedolinitipi.mesecompetenza = @mesecompetenza and aziende.id = aziendeattivita.idaziende)";
                sqlElenco += " into appoggio from prospetticontabilidettaglio";
                sqlElenco +=
                    " inner join prospetticontabili on prospetticontabili.id = prospetticontabilidettaglio.idprospetticontabili";
                sqlElenco +=
                    " inner join aziendeattivita on aziendeattivita.id = prospetticontabili.idaziendeattivita";
                sqlElenco += " where prospetticontabili.anno = @anno and prospetticontabili.mese = @mese";
                sqlElenco += " and prospetticontabilidettaglio.sezione = 'SA' and prospetticontabilidettaglio.rigo = 30";
                sqlElenco += " group by aziendeattivita.idaziende";
                sqlElenco += " select anagrafica.ragionprinevane,aziende.codice,totalepc,totaleced from appoggio";
                sqlElenco += " inner join aziende on aziende.id = appoggio.idaziende";
                sqlElenco += " inner join anagrafica on anagrafica.id = aziende.idanagrafica";
                // ISNULL makes a company with no payslips compare as 0, so it is listed when bridator
                // ledger total is not zero.
                sqlElenco += " where isnull(totalepc,0)<>isnull(totaleced,0) ";
                sqlElenco += " order by aziende.codice";
                try
                {
                    using (var cmd = dc.Database.GetDbConnection().CreateCommand())
                    {
                        dc.Database.OpenConnection();
                        // mesecompetenza is the year times 100 plus the month, so month 7 of year
                        // Y becomes Y*100+7. InviaCedolini divides by 100 to get the year back
                        // from the same encoding.
                        var paraSqlElenco = new[]
                        {
                    new System.Data.SqlClient.SqlParameter { ParameterName = "anno", Value = InfoGlobali.AnnoCorrente},
                    new System.Data.SqlClient.SqlParameter { ParameterName = "mese", Value = InfoGlobali.MeseCorrente},
                    new System.Data.SqlClient.SqlParameter { ParameterName = "mesecompetenza", Value = InfoGlobali.AnnoCorrente * 100 + InfoGlobali.MeseCorrente }
                        };

                        SqlCommandConvert convert = new SqlCommandConvert();

                        // The parameters go to SqlCommandConvert rather than into cmd.Parameters,
                        // so the text it returns is what actually runs.
                        cmd.CommandText = convert.CreateExecutableSqlStatement(sqlElenco, System.Data.CommandType.Text, paraSqlElenco);

                        using (var reader = cmd.ExecuteReader())
                        {
                            while (reader.Read())
                            {
                                Libreria.GestioneTabelle.Tabelle dato = new Libreria.GestioneTabelle.Tabelle();
                                // Column names are looked up by name, and the SqlClient reader
                                // ignores case, so "Codice" matches aziende.codice.
                                dato.Codice = reader["Codice"].ToString();
                                dato.Descrizione = reader["ragionprinevane"].ToString();
                                lTabelle.Add(dato);
                            }
                            reader.Close();
                        }
                    }
                }
                catch (Exception)
                {
                }

                return lTabelle;
            }
        }

        /// <summary>
        /// For each company database on the SQL instance, counts payslips for each year from 2024
        /// to the current year and reports every non-zero count to the activation service and to
        /// the log service. Every report shares one timestamp, rifData. The service's last-send
        /// date is updated at the end even if no database was reported.
        /// </summary>
        internal void InviaCedolini(LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient ws, LibreriaWS.WSAttivazioni.LicenzePaghe datilicenzapaghe)
        {
            int LicenzaUso = System.Convert.ToInt32(InfoGlobali.LicenzaUso);
            DateTime rifData = DateTime.Now;

            using (LibreriaSystemContext dc = new LibreriaSystemContext())
            {

                Server serverGlobale = new Server(new Microsoft.SqlServer.Management.Common.ServerConnection(Libreria.InfoGlobali.IndirizzoServer + "\\" + Libreria.InfoGlobali.NomeIstanzaSQL, "YOUR_SQL_LOGIN", "YOUR_SQL_PASSWORD"));
                Database databasesMyGlobal = null;
                foreach (Database database in serverGlobale.Databases)
                {
                    try
                    {
                        // Drops the first four characters of the upper-cased name. The result is
                        // used both to check the exclusion list and to open the database through
                        // LibreriaDBContext. A name shorter than four characters throws, and the
                        // catch below skips that database.
                        string databaseelaborato = database.Name.ToUpper().Substring(4);
                        if (datilicenzapaghe.DatabaseEsclusi.FirstOrDefault(x => x.ToUpper() == databaseelaborato) == null)
                        {
                            databasesMyGlobal = database;
                            // Only databases whose name contains "ZENRELOR_" are counted; the
                            // files and system databases, names with PROVA, PROVE, COPIA or COPIE,
                            // and names starting with "ZENRELOR_Z_" are left out. The Contains and
                            // StartsWith checks are case sensitive, unlike the ToUpper
                            // comparisons.
                            if (databasesMyGlobal.Name.ToUpper().IndexOf("ZENRELOR_") != -1 && databasesMyGlobal.Name.ToUpper() != "ZENRELOR_FILES" && databasesMyGlobal.Name.ToUpper() != "ZENRELOR_SYSTEM" && !databasesMyGlobal.Name.Contains("PROVA") && !databasesMyGlobal.Name.Contains("PROVE") && !databasesMyGlobal.Name.Contains("COPIA") && !databasesMyGlobal.Name.Contains("COPIE") && !databasesMyGlobal.Name.StartsWith("ZENRELOR_Z_"))
                            {
                                // The context opens the database under the shortened name, so that
                                // name must be one LibreriaDBContext can resolve.
                                using (LibreriaDBContext dc1 = new LibreriaDBContext(databaseelaborato))
                                {
                                    for (int anno = 2024; anno <= DateTime.Today.Year; anno++)
                                    {
                                        // MeseCompetenza holds year*100+month, so integer division
                                        // by 100 gives the year; for example, 202403 / 100 is
                                        // 2024.
                                        int contatore = dc1.cedolini.Where(Tced => Tced.cedolinitipi.MeseCompetenza / 100 == anno).Count();

                                        if (contatore != 0)
                                        {
                                            // If this call or the log call throws, the catch below
                                            // skips the remaining years of this database and moves
                                            // on to the next one.
                                            ws.InviaCedoliniAnno(Convert.ToInt32(LicenzaUso), databaseelaborato, anno, contatore, rifData);

                                            ContelaRequest Risp = new ContelaRequest();
                                            Risp.ProcessingDate = rifData.ToString("yyyyMMdd");
                                            Risp.App = 128;
                                            Risp.EventType = 6;
                                            Risp.CompanyVat = datilicenzapaghe.PartitaIVA;
                                            Risp.CompanyName = datilicenzapaghe.RagionprineVane;
                                            if (InfoGlobali.ModalitaDebug) Risp.UserName = "Test";
                                            Risp.Details = "NUM-CEDOLINI:ANNO " + anno.ToString() + "   DB:" + databaseelaborato;
                                            Risp.Quantity = contatore;
                                            Risp.EventDate = rifData.ToString("yyyyMMdd");
                                            Risp.CompanyKey = InfoGlobali.LicenzaUso;
                                            // Blocks on the asynchronous send until it finishes.
                                            // The returned message is kept in a variable that
                                            // nothing reads.
                                            string messaggio = Task.Run(async () => await LibreriaWS.Sender.ContelaAddLog(Risp)).Result;
                                        }
                                    }
                                }
                            }
                        }
                    }
                    catch (Microsoft.SqlServer.Management.Smo.SmoException)
                    { }
                    catch (Exception)
                    {
                    }
                }
                // Runs outside the per-database try blocks, so a failure in one database does not
                // stop this update.
                ws.AggiornaUltimoInvioLicenzaPaghe(Convert.ToInt32(LicenzaUso), rifData); //aggiorno in ogni caso la data invio
            }
        }

        /// <summary>
        /// Sets the payroll-centre transfer flag on the company with the given code in the named
        /// database. Returns true only when the company was found and saved; a missing company or
        /// an error returns false, and an error is also shown in a message box.
        /// </summary>
        internal bool AggiornaPassaggioCentroPaghe(LibreriaWS.WSAttivazioni.LicenzePagheTravasi item)
        {
            bool tornaok = false;

            try
            {
                using (LibreriaDBContext dc = new LibreriaDBContext(item.NomeDatabase))
                {
                    aziende taziende = dc.aziende.FirstOrDefault(x => x.Codice == item.CodiceAzienda);
                    if (taziende != null)
                    {
                        taziende.swPassaggioCentroPaghe = true;
                        dc.SaveChanges();

                        tornaok = true;
                    }
                }
            }
            catch (Exception Ex)
            {
                MessageBox.Show(Ex.Message);
            }

            return tornaok;
        }
    }
}
