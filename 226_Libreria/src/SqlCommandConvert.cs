using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using System.Text;

namespace Libreria
{
    /// <summary>
    /// Turns a statement and its parameters into one SQL text that runs with no parameters
    /// attached: each parameter becomes a DECLARE line with its value as a literal (strings
    /// quoted with the quotes doubled), followed by the statement. Empty slots of the array are
    /// skipped.
    /// </summary>
    public class SqlCommandConvert
    {
        public SqlCommandConvert()
        {
        }

        public string CreateExecutableSqlStatement(string sql, CommandType tipo, SqlParameter[] parametri)
        {
            StringBuilder testo = new StringBuilder();
            StringBuilder elenco = new StringBuilder();
            if (parametri != null)
            {
                foreach (SqlParameter parametro in parametri)
                {
                    if (parametro == null) continue;
                    string nome = parametro.ParameterName.StartsWith("@") ? parametro.ParameterName : "@" + parametro.ParameterName;
                    testo.Append("DECLARE ").Append(nome).Append(' ').Append(TipoSql(parametro))
                         .Append(" = ").Append(Letterale(parametro.Value)).Append(";\r\n");
                    if (elenco.Length > 0) elenco.Append(", ");
                    elenco.Append(nome).Append(" = ").Append(nome);
                }
            }
            if (tipo == CommandType.StoredProcedure)
                testo.Append("EXEC ").Append(sql).Append(elenco.Length > 0 ? " " + elenco : string.Empty).Append(';');
            else
                testo.Append(sql);
            return testo.ToString();
        }

        private static string TipoSql(SqlParameter parametro)
        {
            switch (parametro.SqlDbType)
            {
                case SqlDbType.BigInt: return "bigint";
                case SqlDbType.Int: return "int";
                case SqlDbType.SmallInt: return "smallint";
                case SqlDbType.TinyInt: return "tinyint";
                case SqlDbType.Bit: return "bit";
                case SqlDbType.Decimal:
                case SqlDbType.Money:
                case SqlDbType.SmallMoney: return "decimal(38,10)";
                case SqlDbType.Float: return "float";
                case SqlDbType.Real: return "real";
                case SqlDbType.Date: return "date";
                case SqlDbType.Time: return "time";
                case SqlDbType.DateTime:
                case SqlDbType.DateTime2:
                case SqlDbType.SmallDateTime: return "datetime2";
                case SqlDbType.DateTimeOffset: return "datetimeoffset";
                case SqlDbType.UniqueIdentifier: return "uniqueidentifier";
                case SqlDbType.Binary:
                case SqlDbType.VarBinary:
                case SqlDbType.Image: return "varbinary(max)";
                default: return "nvarchar(max)";
            }
        }

        private static string Letterale(object valore)
        {
            switch (valore)
            {
                case null:
                case System.DBNull _:
                    return "NULL";
                case bool b:
                    return b ? "1" : "0";
                case DateTime d:
                    return "'" + d.ToString("yyyy-MM-ddTHH:mm:ss.fffffff", CultureInfo.InvariantCulture) + "'";
                case DateTimeOffset o:
                    return "'" + o.ToString("yyyy-MM-ddTHH:mm:ss.fffffffzzz", CultureInfo.InvariantCulture) + "'";
                case TimeSpan t:
                    return "'" + t.ToString("c", CultureInfo.InvariantCulture) + "'";
                case byte[] bytes:
                    return "0x" + Convert.ToHexString(bytes);
                case Guid g:
                    return "'" + g.ToString() + "'";
                case Enum e:
                    return Convert.ToInt64(e, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture);
                case IFormattable numero when !(valore is string):
                    return numero.ToString(null, CultureInfo.InvariantCulture);
                default:
                    return "N'" + valore.ToString().Replace("'", "''") + "'";
            }
        }
    }
}
