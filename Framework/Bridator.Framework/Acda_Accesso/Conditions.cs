using System.Collections.Generic;
using System.Data.SqlClient;
using System.Text;

// Conditions stands in the namespace its callers name (Serv_DefBase); it is the filter that
// AcdaGenerico reads with, so it is written beside it.
namespace Bridator.Framework.Base.Serv_DefBase
{
    /// <summary>
    /// The filter of a read: conditions joined in the order they are added, each comparing a column
    /// of a table with a value. The values go to the statement as parameters.
    /// </summary>
    public class Conditions
    {
        public class Condition
        {
            public string Logica = "";
            public string Tabella = "";
            public string Campo = "";
            public string Operatore = "=";
            public object Valore;
        }

        public readonly List<Condition> Items = new List<Condition>();

        /// <summary>
        /// strLogica joins this condition to the one before ("", "AND", "OR"); the first one's is
        /// ignored.
        /// </summary>
        public void AddNewCondition(string strLogica, string strTabella, string strCampo, string strOperatore, object objValore)
        {
            Items.Add(new Condition { Logica = (strLogica ?? "").Trim(), Tabella = strTabella, Campo = strCampo, Operatore = (strOperatore ?? "=").Trim(), Valore = objValore });
        }

        public int Count => Items.Count;

        /// <summary>
        /// The WHERE text (without the keyword), adding its parameters to cmd. Empty when there is
        /// no condition.
        /// </summary>
        public string CreaWhere(SqlCommand cmd)
        {
            var sb = new StringBuilder();
            for (int i = 0; i < Items.Count; i++)
            {
                var c = Items[i];
                if (i > 0) sb.Append(' ').Append(string.IsNullOrEmpty(c.Logica) ? "AND" : c.Logica).Append(' ');
                string strPar = "@c" + cmd.Parameters.Count;
                string strCol = (string.IsNullOrEmpty(c.Tabella) ? "" : "[" + c.Tabella + "].") + "[" + c.Campo + "]";
                if (c.Valore == null || c.Valore == System.DBNull.Value)
                    sb.Append(strCol).Append(c.Operatore == "<>" ? " IS NOT NULL" : " IS NULL");
                else
                {
                    sb.Append(strCol).Append(' ').Append(c.Operatore).Append(' ').Append(strPar);
                    cmd.Parameters.AddWithValue(strPar, c.Valore);
                }
            }
            return sb.ToString();
        }
    }
}
