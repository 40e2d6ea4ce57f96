using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace Bridator.Framework.Base.Pres_Utenti
{
    /// <summary>
    /// A user of the installation, as UTENTI.XML lists it.
    /// </summary>
    public class Utente
    {
        public short Number;
        public string Alias = "";
        /// <summary>
        /// The procedures the user may run; empty means all of them.
        /// </summary>
        public List<string> Procedure = new List<string>();
    }

    /// <summary>
    /// A program of the installation as GetProg describes it: where it stands and how it is shown.
    /// </summary>
    public class Programma
    {
        public string Drive = "";
        public string ArchiveDrive = "";
        public string CompletePath = "";
        public string FileName = "";
        public short CatLenght = 3;
        public bool External = false;
        public bool Show = true;
        public bool PathRoot = false;
    }

    /// <summary>
    /// The session of the logged-in user: the installation (drive and root setup folder), the user,
    /// and the procedure and year entered.
    /// </summary>
    public class Utenti
    {
        public string Drive = "";
        public string Root = "";
        public Utente User;
        public SHRGestioneUtenti.Procedure Procedura;
        public SHRGestioneUtenti.ProcedureAnno Anno;
        internal XElement Documento;

        /// <summary>
        /// drive\root, the installation's folder.
        /// </summary>
        public string Cartella => Drive + "\\" + Root;
    }

    /// <summary>
    /// Users, programs and record locks of an installation. An installation is a root setup folder
    /// at the top of a drive that holds UTENTI.XML:
    /// &lt;Utenti&gt;
    ///   &lt;Utente Numero="1" Alias="AB" Procedure="SOCIETA,UNICO"/&gt;   (no Procedure: all)
    ///   &lt;Programma Procedura="SOCIETA" Cartella="750-2024" Drive="C:" External="false"
    ///              Show="true" FileName="" CatLenght="3"/&gt;
    /// &lt;/Utenti&gt;
    /// Locks are files in the folder LOCK of the installation, one a record, holding the number of
    /// the user who holds it.
    /// </summary>
    public static class SHRGestioneUtenti
    {
        public enum Procedure
        {
            DatiBase = 0,
            Gestione_CONTAB = 1,
            Analitico = 2,
            SOCIETA = 3,
            OBBEDOR = 4,
            DichiarazioneSp = 5,
            UNICO = 6,
            LGF_SAP = 7,
            BNOPZIONIARC = 8,
            Scelta = 9,
            OpaTraspImport760 = 10,
            ADRATE = 11,
            AziOpaExpUnico = 12,
            DoapDic760 = 13,
            ICC__PROFAMORL_1 = 14,
            PROCEDURA_760 = 15,
            TraTraCont = 16,
            TracciatoIVA = 17,
            UniCUD = 18,
            btnConvBase_Enabled = 19
        }

        /// <summary>
        /// The year of a procedure. 0 is a procedure with no year; the current year goes under
        /// several names.
        /// </summary>
        public enum ProcedureAnno
        {
            DatiBase = 0,
            CORR = 1,
            CORRENTE = 1,
            Corrente = 1,
            ATTUALE = 1,
            Attiva = 1,
            anno = 1,
            inAnnoCorrente = 1,
            correnteP3 = 1,
            AnnoAna = 1,
            PrecAnnoProc = 2,
            prossimo = 3
        }

        public const string FileUtenti = "UTENTI.XML";
        public const short NumeroUtenteTemp = 999;

        public static string ANNO_CORR = "";
        public static string ANNO_PREC = "";

        /// <summary>
        /// The session after an access; null before it and after EndProgram.
        /// </summary>
        public static Utenti UtentiInterface;

        /// <summary>
        /// The user of the session; before any access a user with number 0 and no alias.
        /// </summary>
        public static Utente User => UtentiInterface?.User ?? _objNessuno;
        private static readonly Utente _objNessuno = new Utente();

        /// <summary>
        /// The name of the root setup folder of the installation on strDrive ("D:" or "D"): the
        /// first folder at the top of the drive, by name, that holds UTENTI.XML; "" when none does.
        /// </summary>
        public static string GetPathRootSetup(string strDrive)
        {
            string strRoot = _Radice(strDrive);
            if (!Directory.Exists(strRoot)) return "";
            foreach (string strDir in Directory.GetDirectories(strRoot).OrderBy(d => d, System.StringComparer.OrdinalIgnoreCase))
            {
                if (File.Exists(Path.Combine(strDir, FileUtenti))) return Path.GetFileName(strDir);
            }
            return "";
        }

        private static string _Radice(string strDrive)
        {
            string strD = (strDrive ?? "").TrimEnd('\\', '/');
            if (strD.Length == 1) strD += ":";
            return strD + "\\";
        }

        private static XElement _Leggi(string strCartella)
        {
            string strFile = Path.Combine(strCartella, FileUtenti);
            return File.Exists(strFile) ? XElement.Load(strFile) : null;
        }

        private static Utente _Utente(XElement e)
        {
            short.TryParse((string)e.Attribute("Numero"), out short shrNum);
            return new Utente
            {
                Number = shrNum,
                Alias = (string)e.Attribute("Alias") ?? "",
                Procedure = ((string)e.Attribute("Procedure") ?? "").Split(',').Select(s => s.Trim()).Where(s => s.Length > 0).ToList()
            };
        }

        /// <summary>
        /// Enters as the registered user shrNumUtente of the installation on strDrive; false when
        /// there is no installation or no such user.
        /// </summary>
        public static bool Accesso_NumUtente(string strDrive, short shrNumUtente, Procedure eProc, ProcedureAnno eAnno)
        {
            string strRoot = GetPathRootSetup(strDrive);
            if (strRoot == "") return false;
            var sess = new Utenti { Drive = _Radice(strDrive).TrimEnd('\\'), Root = strRoot, Procedura = eProc, Anno = eAnno };
            sess.Documento = _Leggi(sess.Cartella);
            XElement e = sess.Documento?.Elements("Utente").FirstOrDefault(u => (string)u.Attribute("Numero") == shrNumUtente.ToString());
            if (e == null) return false;
            sess.User = _Utente(e);
            UtentiInterface = sess;
            return true;
        }

        /// <summary>
        /// Enters as the temporary user of a single-user run (number 999, alias "TMP") in the
        /// installation strRoot on strDrive; false when that folder does not exist.
        /// </summary>
        public static bool Accesso_UtenteTemp(string strDrive, string strRoot, Procedure eProc, ProcedureAnno eAnno)
        {
            var sess = new Utenti { Drive = _Radice(strDrive).TrimEnd('\\'), Root = strRoot, Procedura = eProc, Anno = eAnno };
            if (string.IsNullOrEmpty(strRoot) || !Directory.Exists(sess.Cartella)) return false;
            sess.Documento = _Leggi(sess.Cartella);
            sess.User = new Utente { Number = NumeroUtenteTemp, Alias = "TMP" };
            UtentiInterface = sess;
            return true;
        }

        /// <summary>
        /// The year a procedure year stands for: "" for a procedure with no year.
        /// </summary>
        public static string Anno(ProcedureAnno eAnno)
        {
            switch ((int)eAnno)
            {
                case 0: return "";
                case 2: return ANNO_PREC;
                case 3: return int.TryParse(ANNO_CORR, out int n) ? (n + 1).ToString() : "";
                default: return ANNO_CORR;
            }
        }

        /// <summary>
        /// The key of a procedure in a year, e.g. "SOCIETA2024"; the name alone with no year.
        /// </summary>
        public static string GetKeyProcedura(Procedure eProc, ProcedureAnno eAnno = ProcedureAnno.CORR)
        {
            return eProc.ToString() + Anno(eAnno);
        }

        /// <summary>
        /// The program of a procedure in a year, from the Programma rows of UTENTI.XML: it stands in
        /// \root\year\folder on its drive (the session's drive unless given). A procedure with no
        /// row stands in \root\year. Drives are those of the session ("" before any access).
        /// </summary>
        public static Programma GetProg(Procedure eProc, ProcedureAnno eAnno, string strPar)
        {
            var sess = UtentiInterface;
            var p = new Programma { Drive = sess?.Drive ?? "", ArchiveDrive = sess?.Drive ?? "" };
            string strAnno = Anno(eAnno);
            string strBase = "\\" + (sess?.Root ?? "") + (strAnno == "" ? "" : "\\" + strAnno);
            p.CompletePath = strBase;
            XElement e = sess?.Documento?.Elements("Programma").FirstOrDefault(x => (string)x.Attribute("Procedura") == eProc.ToString());
            if (e != null)
            {
                string strCartella = (string)e.Attribute("Cartella") ?? "";
                if (strCartella != "") p.CompletePath = strBase + "\\" + strCartella;
                if (!string.IsNullOrEmpty((string)e.Attribute("Drive"))) p.Drive = (string)e.Attribute("Drive");
                p.FileName = (string)e.Attribute("FileName") ?? "";
                p.External = string.Equals((string)e.Attribute("External"), "true", System.StringComparison.OrdinalIgnoreCase);
                p.Show = !string.Equals((string)e.Attribute("Show"), "false", System.StringComparison.OrdinalIgnoreCase);
                p.PathRoot = string.Equals((string)e.Attribute("PathRoot"), "true", System.StringComparison.OrdinalIgnoreCase);
                if (short.TryParse((string)e.Attribute("CatLenght"), out short shrLen)) p.CatLenght = shrLen;
            }
            return p;
        }

        /// <summary>
        /// Whether the session's user may run the procedure: a user with no list may run all.
        /// </summary>
        public static bool ProgUtenteAbilitato(Procedure eProc, ProcedureAnno eAnno, bool bolMessaggio)
        {
            var u = UtentiInterface?.User;
            if (u == null) return false;
            return u.Procedure.Count == 0 || u.Procedure.Contains(eProc.ToString());
        }

        private static string _FileLock(string strRecord, string strTipo, string strNumArc, Procedure eProc, ProcedureAnno eAnno)
        {
            string strDir = Path.Combine(UtentiInterface.Cartella, "LOCK");
            Directory.CreateDirectory(strDir);
            return Path.Combine(strDir, string.Join("_", GetKeyProcedura(eProc, eAnno), strTipo, strNumArc, strRecord.Trim()) + ".LCK");
        }

        /// <summary>
        /// Locks a record (e.g. a return of an archive) for the session's user. True when it is now
        /// held by this user, also when it already was; false when another user holds it or there
        /// is no session. The lock file holds the user's number and the record's state.
        /// </summary>
        public static bool LockRecord(string strRecord, short shrStato, bool bolScrittura, string strTipo, bool bolMessaggio, string strNumArc, Procedure eProc, ProcedureAnno eAnno)
        {
            if (UtentiInterface?.User == null) return false;
            string strFile = _FileLock(strRecord, strTipo, strNumArc, eProc, eAnno);
            string strMio = User.Number.ToString();
            try
            {
                using (var fs = new FileStream(strFile, FileMode.CreateNew, FileAccess.Write))
                using (var sw = new StreamWriter(fs))
                    sw.Write(strMio + ";" + shrStato);
                return true;
            }
            catch (IOException)
            {
                string strTesto = File.Exists(strFile) ? File.ReadAllText(strFile) : "";
                return strTesto.Split(';')[0] == strMio;
            }
        }

        /// <summary>
        /// Frees a record locked by the session's user; a lock of another user stays.
        /// </summary>
        public static bool UnLockRecord(string strRecord, short shrStato, bool bolScrittura, string strTipo, string strNumArc, Procedure eProc, ProcedureAnno eAnno)
        {
            if (UtentiInterface?.User == null) return false;
            string strFile = _FileLock(strRecord, strTipo, strNumArc, eProc, eAnno);
            if (!File.Exists(strFile)) return true;
            if (File.ReadAllText(strFile).Split(';')[0] != User.Number.ToString()) return false;
            File.Delete(strFile);
            return true;
        }

        /// <summary>
        /// Ends the program of the key strKeyProcedura: the user's locks of that procedure are freed
        /// and the session closes.
        /// </summary>
        public static void EndProgram(string strKeyProcedura, object objPar)
        {
            var sess = UtentiInterface;
            if (sess == null) return;
            string strDir = Path.Combine(sess.Cartella, "LOCK");
            if (Directory.Exists(strDir) && sess.User != null)
            {
                foreach (string f in Directory.GetFiles(strDir, strKeyProcedura + "_*.LCK"))
                {
                    try
                    {
                        if (File.ReadAllText(f).Split(';')[0] == sess.User.Number.ToString()) File.Delete(f);
                    }
                    catch (IOException) { }
                }
            }
            UtentiInterface = null;
        }
    }
}
