using System.Collections.Generic;
using System.IO;
using System.Xml.Linq;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Pres_Utenti;

namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    /// <summary>
    /// Where the archives' databases are.
    /// </summary>
    public class DbConfig
    {
        public enum enSupportedSql
        {
            SqlServer = 0,
            SQLServer = 0,
            Access = 1,
            Postgre = 2,
            MySql = 3,
            MySQL = 3,
            Oracle = 4
        }

        public enSupportedSql TipoSql = enSupportedSql.SqlServer;
        public string Server = ".";
        public string Utente = "";
        public string Password = "";
        public bool DbUnico = false;
        public string NomeDbUnico = "";
    }

    /// <summary>
    /// The messages of the programs (MESSAGGI.XML) and the database configuration (DBCONFIG.XML).
    /// </summary>
    public class Configuration
    {
        public const string FileDbConfig = "DBCONFIG.XML";

        private readonly Dictionary<string, string> _dicMessaggi = new Dictionary<string, string>();

        /// <summary>
        /// Loads the messages of a file of elements with a Codice (or Numero) attribute and the text
        /// as content: &lt;Messaggi&gt;&lt;Messaggio Codice="972"&gt;...&lt;/Messaggio&gt;&lt;/Messaggi&gt;.
        /// A missing file loads none.
        /// </summary>
        public void LoadMsgFromXml(string strFile)
        {
            if (!File.Exists(strFile)) return;
            foreach (XElement e in XElement.Load(strFile).Descendants())
            {
                string strCod = (string)e.Attribute("Codice") ?? (string)e.Attribute("Numero");
                if (strCod != null) _dicMessaggi[strCod.Trim()] = e.Value;
            }
        }

        /// <summary>
        /// The text of a message; a code with no text gives "Messaggio " and the code.
        /// </summary>
        public string GetStringa(string strCodice)
        {
            return _dicMessaggi.TryGetValue(strCodice, out string s) ? s : "Messaggio " + strCodice;
        }

        /// <summary>
        /// Reads DBCONFIG.XML of strDir (&lt;DbConfig Server="." Utente="" Password=""
        /// DbUnico="false" NomeDbUnico="" TipoSql="SqlServer"/&gt;; no file: the local server with
        /// Windows authentication) and points the data layer at it.
        /// </summary>
        public static DbConfig InitializeDbConfig(string strDir)
        {
            return LeggiDbConfig(new DbConfig(), strDir);
        }

        protected static T LeggiDbConfig<T>(T cfg, string strDir) where T : DbConfig
        {
            string strFile = Path.Combine(strDir ?? "", FileDbConfig);
            if (File.Exists(strFile))
            {
                XElement e = XElement.Load(strFile);
                cfg.Server = (string)e.Attribute("Server") ?? cfg.Server;
                cfg.Utente = (string)e.Attribute("Utente") ?? "";
                cfg.Password = (string)e.Attribute("Password") ?? "";
                cfg.DbUnico = string.Equals((string)e.Attribute("DbUnico"), "true", System.StringComparison.OrdinalIgnoreCase);
                cfg.NomeDbUnico = (string)e.Attribute("NomeDbUnico") ?? "";
                if (System.Enum.TryParse((string)e.Attribute("TipoSql") ?? "", true, out DbConfig.enSupportedSql t)) cfg.TipoSql = t;
            }
            ConnessioneDB.Server = cfg.Server;
            ConnessioneDB.Utente = cfg.Utente;
            ConnessioneDB.Password = cfg.Password;
            ConnessioneDB.DbUnico = cfg.DbUnico;
            ConnessioneDB.NomeDbUnico = cfg.NomeDbUnico;
            return cfg;
        }

        /// <summary>
        /// Whether the session (SHRGestioneUtenti.UtentiInterface) lets its user into the procedure.
        /// </summary>
        public static bool PrepareUtenti(object objUtenti, SHRGestioneUtenti.Procedure eProc, SHRGestioneUtenti.ProcedureAnno eAnno)
        {
            if (!(objUtenti is Utenti sess) || sess.User == null) return false;
            return SHRGestioneUtenti.ProgUtenteAbilitato(eProc, eAnno, false);
        }
    }
}
