using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Pres_Utenti;

namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    /// <summary>
    /// The kinds of file CreateFullNameFile names, by the folder they go to.
    /// </summary>
    public enum FileTypeForCreate
    {
        /// <summary>
        /// Outputs of a run (reports of a transfer), in the ELAB folder of the archives.
        /// </summary>
        Scarico
    }

    public class Utils
    {
        /// <summary>
        /// Reports an error: its text and stack go to the error output and the trace.
        /// </summary>
        public static void ShowException(System.Exception ex)
        {
            string strTesto = ex == null ? "" : ex.ToString();
            System.Console.Error.WriteLine(strTesto);
            Trace.WriteLine(strTesto);
        }

        /// <summary>
        /// Whether a table of the archives holds no row of archive strNumArc; with bolTutto the whole
        /// table is counted.
        /// </summary>
        public static bool ArchivioVuoto(string strTabella, string strDatabase, string strNumArc, bool bolTutto = false)
        {
            var cmd = new ComandoSQL { Testo = "SELECT COUNT(*) FROM [" + strTabella + "]" };
            if (!bolTutto)
            {
                cmd.Testo += " WHERE [Sys_NumArc] = @arc";
                cmd.Parametri["@arc"] = strNumArc;
            }
            DataSet ds = new ComandiDB().EseguiAggregazione(strDatabase, cmd);
            return System.Convert.ToInt64(ds.Tables[0].Rows[0][0]) == 0;
        }

        /// <summary>
        /// Makes the folders of the archives on strDrive (ARCHIVI, LOG, ELAB, TMP, CFG and the
        /// archive strNumArc) where they are missing.
        /// </summary>
        public static void CreatePath(string strDrive, string strNumArc)
        {
            foreach (string p in new[] { CommonLibrary.Path.Tab, CommonLibrary.Path.Log, CommonLibrary.Path.Elab, CommonLibrary.Path.Tmp, CommonLibrary.Path.Cfg, Path.Combine(CommonLibrary.Path.Tab, strNumArc ?? "") })
            {
                if (!string.IsNullOrEmpty(p)) Directory.CreateDirectory(strDrive + p);
            }
        }

        /// <summary>
        /// The field-code table (which table and field each code stands for) from its XML file; a
        /// missing file gives an empty table with the columns asked for.
        /// </summary>
        public static DataSet ReaddsCodCampi(string strFile, string[] aColonne)
        {
            var ds = new DataSet("CodCampi");
            if (File.Exists(strFile)) ds.ReadXml(strFile);
            if (ds.Tables.Count == 0) ds.Tables.Add("CodCampi");
            foreach (string c in aColonne ?? new string[0])
                if (!ds.Tables[0].Columns.Contains(c)) ds.Tables[0].Columns.Add(c, typeof(string));
            return ds;
        }

        public static bool QppDirExist(string strPath)
        {
            return !string.IsNullOrEmpty(strPath) && Directory.Exists(strPath);
        }

        /// <summary>
        /// Copies into the archives (ARCHIVI on strArchiveDrive) the files the installation ships in
        /// its ARCHIVI folder (strDrive + strCompletePath) that the archives lack; a file already
        /// there is kept. False when a copy fails.
        /// </summary>
        public static bool CopiaFilesDaInstallazioneInArchivi(string strDrive, string strArchiveDrive, string strCompletePath)
        {
            string strOrig = strDrive + strCompletePath + "\\ARCHIVI";
            string strDest = strArchiveDrive + CommonLibrary.Path.Tab;
            if (!Directory.Exists(strOrig)) return true;
            try
            {
                Directory.CreateDirectory(strDest);
                foreach (string f in Directory.GetFiles(strOrig))
                {
                    string d = Path.Combine(strDest, Path.GetFileName(f));
                    if (!File.Exists(d)) File.Copy(f, d);
                }
                return true;
            }
            catch (IOException) { return false; }
            catch (System.UnauthorizedAccessException) { return false; }
        }

        /// <summary>
        /// The full name of a file of the user: prefix, user number in three digits, extension, in
        /// the folder of its kind on the session's drive (e.g. "D:\ROOT\2024\750-2024\ARCHIVI\ELAB\IMPOR007.TXT").
        /// </summary>
        public static string CreateFullNameFile(FileTypeForCreate eTipo, string strPrefisso, string strEstensione)
        {
            string strDrive = SHRGestioneUtenti.UtentiInterface?.Drive ?? "";
            string strDir = strDrive + CommonLibrary.Path.Elab;
            Directory.CreateDirectory(strDir);
            return Path.Combine(strDir, strPrefisso + SHRGestioneUtenti.User.Number.ToString().PadLeft(3, '0') + strEstensione);
        }

        /// <summary>
        /// Whether the data still wait for the update program (AGGIDATI): the program folder holds
        /// AGGIDATI.FLG while the new version's data update has not run.
        /// </summary>
        public static bool DbNonAggiornato(string strDrvPrg, string strPathPrg, string strKeyProcedura)
        {
            return File.Exists(strDrvPrg + strPathPrg + "\\AGGIDATI.FLG");
        }

        /// <summary>
        /// Prints a text file through the system's print verb; bolAttendi waits for the print to be
        /// handed on.
        /// </summary>
        public static void PrintFile(string strFile, bool bolAttendi, string strDrvPrg)
        {
            if (!File.Exists(strFile)) return;
            using (var p = Process.Start(new ProcessStartInfo(strFile) { Verb = "print", UseShellExecute = true, CreateNoWindow = true }))
            {
                if (bolAttendi) p?.WaitForExit();
            }
        }

        /// <summary>
        /// Whether a section of a row is filled: some column from the intDa-th to the intA-th (counted
        /// from 1, as the record layouts number their fields) holds a value (not empty, blank, zero or
        /// false).
        /// </summary>
        public static bool CompSezione(DataSet ds, string strTabella, DataRow dr, int intDa, int intA)
        {
            DataTable dt = ds.Tables[strTabella];
            for (int i = intDa; i <= intA && i <= dt.Columns.Count; i++)
            {
                object v = dr[i - 1];
                if (v == null || v == System.DBNull.Value) continue;
                switch (v)
                {
                    case string s: if (s.Trim().Length > 0) return true; break;
                    case bool b: if (b) return true; break;
                    case System.DateTime d: if (d != System.DateTime.MinValue) return true; break;
                    default:
                        if (System.Convert.ToDecimal(v) != 0m) return true;
                        break;
                }
            }
            return false;
        }

        /// <summary>
        /// The highest value (as a number) of strColonna among the rows of ds that meet strFiltro;
        /// 0 when none does.
        /// </summary>
        public static long LastKeyMovFilter(DataSet ds, string strFiltro, string strColonna)
        {
            DataTable dt = ds.Tables.Cast<DataTable>().FirstOrDefault(t => t.Columns.Contains(strColonna));
            if (dt == null) return 0;
            long lngMax = 0;
            foreach (DataRow dr in dt.Select(strFiltro))
            {
                if (dr[strColonna] == System.DBNull.Value) continue;
                long v = Calcoli.ValLong(dr[strColonna].ToString());
                if (v > lngMax) lngMax = v;
            }
            return lngMax;
        }

        /// <summary>
        /// Asks the host menu (clsNet, handed in by it) to open one of its forms as a dialog.
        /// Without a host, or one that cannot, it is false with the reason in strMessaggio.
        /// </summary>
        public static bool ItalMenu_LoadModalForm(object clsNet, string strForm, string strKeyProcedura, int intModo, object objParametri, int intHwnd, out string strMessaggio)
        {
            strMessaggio = "";
            if (clsNet == null)
            {
                strMessaggio = "Menu non disponibile: impossibile aprire " + strForm;
                return false;
            }
            try
            {
                return (bool)((dynamic)clsNet).LoadModalForm(strForm, strKeyProcedura, intModo, objParametri, intHwnd);
            }
            catch (Microsoft.CSharp.RuntimeBinder.RuntimeBinderException ex)
            {
                strMessaggio = ex.Message;
                return false;
            }
        }

        /// <summary>
        /// Asks the host menu to bring its main window to the front.
        /// </summary>
        public static bool Italmenu_BringToFrontMdiVb6(object clsNet, out string strMessaggio)
        {
            strMessaggio = "";
            if (clsNet == null)
            {
                strMessaggio = "Menu non disponibile";
                return false;
            }
            try
            {
                ((dynamic)clsNet).BringToFront();
                return true;
            }
            catch (Microsoft.CSharp.RuntimeBinder.RuntimeBinderException ex)
            {
                strMessaggio = ex.Message;
                return false;
            }
        }
    }
}
