using System.Data.SqlClient;

namespace Bridator.Framework.Base.Acda_AccessoBase
{
    /// <summary>
    /// Where the data layer finds its SQL Server: set once at start (Configuration.InitializeDbConfig
    /// fills it from the configuration file). With DbUnico every archive lives in NomeDbUnico;
    /// otherwise each data set names its own database (NomeDatabase).
    /// </summary>
    public static class ConnessioneDB
    {
        public static string Server = "";
        public static string Utente = "";
        public static string Password = "";
        public static bool DbUnico = false;
        public static string NomeDbUnico = "";

        /// <summary>
        /// The database that a name stands for: NomeDbUnico when all archives are in one database.
        /// </summary>
        public static string NomeEffettivo(string strDatabase)
        {
            return DbUnico && !string.IsNullOrEmpty(NomeDbUnico) ? NomeDbUnico : strDatabase;
        }

        /// <summary>
        /// With no user the connection uses Windows authentication.
        /// </summary>
        public static string StringaConnessione(string strDatabase)
        {
            var csb = new SqlConnectionStringBuilder { DataSource = Server };
            string strDb = NomeEffettivo(strDatabase);
            if (!string.IsNullOrEmpty(strDb)) csb.InitialCatalog = strDb;
            if (string.IsNullOrEmpty(Utente)) csb.IntegratedSecurity = true;
            else
            {
                csb.UserID = Utente;
                csb.Password = Password;
            }
            return csb.ConnectionString;
        }

        public static SqlConnection Apri(string strDatabase)
        {
            var cn = new SqlConnection(StringaConnessione(strDatabase));
            cn.Open();
            return cn;
        }
    }
}
