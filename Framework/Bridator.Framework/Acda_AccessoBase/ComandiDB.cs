using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using Bridator.Framework.Base.Serv_DefBase;

namespace Bridator.Framework.Base.Acda_AccessoBase
{
    /// <summary>
    /// A statement and the values of its parameters, as SQLHelper builds it. It reads as its text.
    /// </summary>
    public sealed class ComandoSQL
    {
        public string Testo = "";
        public readonly Dictionary<string, object> Parametri = new Dictionary<string, object>();

        public override string ToString() { return Testo; }

        public static implicit operator string(ComandoSQL cmd) { return cmd?.Testo; }

        internal void Applica(SqlCommand cmd)
        {
            foreach (var p in Parametri) cmd.Parameters.AddWithValue(p.Key, p.Value ?? System.DBNull.Value);
        }
    }

    /// <summary>
    /// Runs statements on a database of the archives.
    /// </summary>
    public class ComandiDB
    {
        /// <summary>
        /// Runs a query and returns its rows as the first table of a new data set.
        /// </summary>
        public DataSetBase EseguiAggregazione(string strDatabase, string strSql)
        {
            return EseguiAggregazione(strDatabase, new ComandoSQL { Testo = strSql });
        }

        public DataSetBase EseguiAggregazione(string strDatabase, ComandoSQL objSql)
        {
            var ds = new DataSetBase();
            using (var cn = ConnessioneDB.Apri(strDatabase))
            using (var cmd = new SqlCommand(objSql.Testo, cn))
            using (var da = new SqlDataAdapter(cmd))
            {
                objSql.Applica(cmd);
                da.Fill(ds);
            }
            return ds;
        }

        /// <summary>
        /// Runs a statement that returns no rows; gives the number of rows it touched.
        /// </summary>
        public int EseguiCommand(string strDatabase, string strSql)
        {
            return EseguiCommand(strDatabase, new ComandoSQL { Testo = strSql });
        }

        public int EseguiCommand(string strDatabase, ComandoSQL objSql)
        {
            using (var cn = ConnessioneDB.Apri(strDatabase))
            using (var cmd = new SqlCommand(objSql.Testo, cn))
            {
                objSql.Applica(cmd);
                return cmd.ExecuteNonQuery();
            }
        }
    }
}
