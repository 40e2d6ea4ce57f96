/*
 * Lists what the copies screen can work with, reading everything fresh on each call and keeping no
 * state apart from the ZENRELOR_ prefix. Database names are reported without that prefix, which
 * NomeDatabase strips case-insensitively. So ZENRELOR_ACME on the server, ZENRELOR_ACME.bak in a
 * folder and 123ZENRELOR_ACME.zbk on the FTP server all show as ACME, while CREATABELLE keeps its
 * name. Server databases come from the SQL catalogue views and backups from the file system or
 * GestioneFtp. Programs, customers, users and licence groups come from a LibreriaSystemContext
 * that is opened and disposed inside each call.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using GestioneCopie.Model;
using Libreria;
using Libreria.DataContext;
using Database = GestioneCopie.Model.Database;

namespace GestioneCopie.DataAccess
{
    /// <summary>
    /// Reads what the copies screen lists: the suite's databases on the server, the backups in a
    /// folder or on the FTP server, the patches, programs, customers and users.
    /// </summary>
    public class GestioneCopieProvider
    {
        /// <summary>
        /// File names are compared with this prefix case-insensitively; on the server the same
        /// prefix is matched through a LIKE pattern.
        /// </summary>
        const string Prefisso = "ZENRELOR_";

        /// <summary>The suite's databases on the server: ZENRELOR_name as name, and CREATABELLE.</summary>
        public ObservableCollection<Database> GetDatabase()
        {
            var lista = new ObservableCollection<Database>();
            // Size sums every file of each database; sys.master_files counts 8 KB pages, so pages
            // * 8 / 1024 gives megabytes with integer truncation, e.g. 25,600 pages give 200.
            using (var connection = new SqlConnection(InfoGlobali.StringaConnessioneSystem()))
            using (var command = new SqlCommand("select d.name, d.create_date, sum(cast(f.size as bigint)) * 8 / 1024 from sys.databases d join sys.master_files f on f.database_id = d.database_id " +
                                                "where d.name like @prefisso or d.name = @creatabelle group by d.name, d.create_date order by d.name", connection))
            {
                // [_] makes the underscore literal in LIKE, so a name such as ZENRELORX is not
                // matched, which a bare _ wildcard would allow.
                command.Parameters.AddWithValue("@prefisso", "ZENRELOR[_]%");
                command.Parameters.AddWithValue("@creatabelle", "CREATABELLE");
                connection.Open();
                using (var reader = command.ExecuteReader())
                    while (reader.Read())
                        lista.Add(new Database { Nome = NomeDatabase(reader.GetString(0)), Data = reader.GetDateTime(1), Dimensione = (int)reader.GetInt64(2) });
            }
            return lista;
        }

        /// <summary>
        /// The backups (.bak, and compressed .zbk) in the folder, System's aside (they are added on
        /// request). ciSonoBackupSuperiori tells that a file is larger than the size column holds.
        /// </summary>
        public ObservableCollection<Database> GetFilebak(string percorso, out bool ciSonoBackupSuperiori)
        {
            // Set before any early return, so a missing folder still reports false.
            ciSonoBackupSuperiori = false;
            var lista = new ObservableCollection<Database>();
            // A null, empty or missing folder gives an empty list instead of an exception.
            if (string.IsNullOrEmpty(percorso) || !Directory.Exists(percorso))
                return lista;
            // Sorting by name makes the list order independent of the order the file system
            // returns.
            foreach (FileInfo f in new DirectoryInfo(percorso).GetFiles().OrderBy(x => x.Name))
            {
                // Lower-casing accepts .BAK or .Zbk as well.
                string estensione = f.Extension.ToLower();
                if (estensione != ".bak" && estensione != ".zbk")
                    continue;
                string nome = Path.GetFileNameWithoutExtension(f.Name);
                // Only suite files pass: the ZENRELOR_ prefix in any case, or CREATABELLE; e.g.
                // other.bak is skipped.
                if (!nome.StartsWith(Prefisso, StringComparison.OrdinalIgnoreCase) && nome.ToUpper() != "CREATABELLE")
                    continue;
                nome = NomeDatabase(nome);
                // Checked after the prefix is stripped, so ZENRELOR_SYSTEM.bak is the file left
                // out.
                if (nome.ToUpper() == "SYSTEM")
                    continue;
                // Sizes above int.MaxValue bytes raise the flag and are capped below, e.g. a
                // 3,000,000,000-byte file is listed as 2,147,483,647.
                if (f.Length > int.MaxValue)
                    ciSonoBackupSuperiori = true;
                // Dimensione here is in bytes, not the megabytes GetDatabase stores; Data is the
                // last write day with the time dropped.
                lista.Add(new Database { Nome = nome, Compresso = estensione == ".zbk", Completato = false,
                                         Dimensione = (int)Math.Min(f.Length, int.MaxValue), Data = f.LastWriteTime.Date });
            }
            return lista;
        }

        /// <summary>The compressed backups sent to the FTP folder copiews, named licence + database.</summary>
        public ObservableCollection<Database> GetFilezbk()
        {
            var ftp = new GestioneFtp();
            // A null file list becomes empty, so the loop simply adds nothing.
            string[] files = ftp.GetFileList("copiews", ".zbk", out List<DateTime> date) ?? new string[0];
            var lista = new ObservableCollection<Database>();
            for (int i = 0; i < files.Length; i++)
            {
                // Names that are not licence + database give null and are skipped.
                Database database = LeggiFileFtp(files[i]);
                if (database == null)
                    continue;
                // Dates are matched to files by position; the i < date.Count check leaves an entry
                // undated instead of throwing when fewer dates come back.
                if (i < date.Count)
                    database.Data = date[i];
                lista.Add(database);
            }
            return lista;
        }

        /// <summary>Reads "licence + ZENRELOR_name.zbk" (or "licence + CREATABELLE.zbk"); null for other names.</summary>
        public static Database LeggiFileFtp(string file)
        {
            // Example: " 123ZENRELOR_ACME.zbk" trims to 123ZENRELOR_ACME, the leading digits give
            // licence 123, the rest is ZENRELOR_ACME and the name is ACME.
            string nome = Path.GetFileNameWithoutExtension(file.Trim());
            string licenza = new string(nome.TakeWhile(char.IsDigit).ToArray());
            string resto = nome.Substring(licenza.Length);
            // No leading digits, or a remainder that is neither prefixed nor CREATABELLE, gives
            // null; e.g. ZENRELOR_ACME.zbk has no licence.
            if (licenza.Length == 0 || (!resto.StartsWith(Prefisso, StringComparison.OrdinalIgnoreCase) && resto.ToUpper() != "CREATABELLE"))
                return null;
            return new Database { Nome = NomeDatabase(resto), LicenzaUso = licenza, Compresso = true, Completato = false };
        }

        /// <summary>The patches on the HTTP/FTP folder patchescore for this release or this licence.</summary>
        public ObservableCollection<Database> GetPatches()
        {
            var ftp = new GestioneFtp();
            var lista = new ObservableCollection<Database>();
            foreach (string file in ftp.GetFileListWS("patchescore", ".zip"))
            {
                // A file is kept when its name starts with the release or with the licence; a null
                // value becomes empty, and every string starts with empty, so a null release or
                // licence keeps every file.
                if (!file.StartsWith(InfoGlobali.ReleaseProgramma ?? string.Empty) && !file.StartsWith(InfoGlobali.LicenzaUso ?? string.Empty))
                    continue;
                // Nome drops the .zip extension, while NomeCompletoPatch keeps the name as listed.
                lista.Add(new Database { Nome = Path.GetFileNameWithoutExtension(file), NomeCompletoPatch = file, Completato = false });
            }
            return lista;
        }

        public ObservableCollection<Programmi> GetProgrammi()
        {
            // ToList runs the ordered query first, then each row is mapped in memory to the
            // screen's model.
            using (var db = new LibreriaSystemContext())
                return new ObservableCollection<Programmi>(db.programmi.OrderBy(x => x.NomeAssembly).ToList()
                    .Select(x => new Programmi { Id = x.Id, NomeAssembly = x.NomeAssembly, Cartella = x.Cartella }));
        }

        /// <summary>The customised print libraries: the LibreriaStampe... folders beside LibreriaStampe on this machine.</summary>
        public ObservableCollection<Programmi> GetPersonalizzazioni(bool swCore)
        {
            // UNC path to this machine's share; swCore selects LibreriaStampe.Core, e.g. machine
            // PC1 gives \\PC1\ZENRELOR.NET\LibreriaStampe.Core\.
            string path = @"\\" + Environment.MachineName + @"\ZENRELOR.NET\LibreriaStampe" + (swCore ? ".Core" : "") + @"\";
            var lista = new ObservableCollection<Programmi>();
            if (!Directory.Exists(path))
                return lista;
            // Folder names starting with libreriastampe in any case are listed, except the base
            // folder itself; e.g. LibreriaStampeAcme is listed, LibreriaStampe is not.
            foreach (string cartella in Directory.GetDirectories(path).Select(Path.GetFileName).OrderBy(x => x))
                if (cartella.ToLower().StartsWith("libreriastampe") && cartella.ToLower() != "libreriastampe")
                    lista.Add(new Programmi { NomeAssembly = cartella });
            return lista;
        }

        public ObservableCollection<Model.Cliente> GetClienti()
        {
            // NomeCliente and RagionprineVane take the same source field, and LicenzaUso is
            // narrowed to short.
            using (var db = new LibreriaSystemContext())
                return new ObservableCollection<Model.Cliente>(db.cliente.OrderBy(x => x.LicenzaUso).ToList()
                    .Select(x => new Model.Cliente { LicenzaUso = (short)x.LicenzaUso, NomeCliente = x.RagionprineVane, RagionprineVane = x.RagionprineVane }));
        }

        public List<Model.Utenti> GetUtenti()
        {
            // Only users with a current group are returned.
            using (var db = new LibreriaSystemContext())
                return db.utenti.Where(x => x.GruppoCorrente != null).ToList()
                    .Select(x => new Model.Utenti { Codice = x.Codice, Descrizione = x.Descrizione, GruppoCorrente = x.GruppoCorrente }).ToList();
        }

        /// <summary>The group that the backup's licence uses (gruppilicenza), else null.</summary>
        public string GetNomeGruppo(Database database)
        {
            // A LicenzaUso that is null or not an integer gives null without opening the database.
            if (!int.TryParse(database.LicenzaUso, out int licenza))
                return null;
            // The first group found for the licence is returned, or null when there is none.
            using (var db = new LibreriaSystemContext())
                return db.gruppilicenza.Where(x => x.LicenzaUso == licenza).Select(x => x.NomeGruppo).FirstOrDefault();
        }

        /// <summary>
        /// Only a leading prefix is removed; CREATABELLE and other names pass through unchanged.
        /// </summary>
        static string NomeDatabase(string nome) =>
            nome.StartsWith(Prefisso, StringComparison.OrdinalIgnoreCase) ? nome.Substring(Prefisso.Length) : nome;
    }
}
