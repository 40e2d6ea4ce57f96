using System.Data;
using System.Globalization;
using System.IO;
using System.Text;

namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    /// <summary>
    /// The fixed-width transfer files (tracciati) and the values they carry.
    /// </summary>
    public class Tracont
    {
        /// <summary>
        /// A flag as the returns keep it: "X" when set, " " when not.
        /// </summary>
        public static string OkBarr(bool bolValore)
        {
            return bolValore ? "X" : " ";
        }

        public static string OkBarr(string strValore)
        {
            return Calcoli.ValBool(strValore) ? "X" : " ";
        }

        /// <summary>
        /// A date as GGMMAAAA; "" for an empty date (DateTime.MinValue, as an empty cell reads).
        /// </summary>
        public static string DateTimeToString(System.DateTime dtValore)
        {
            if (dtValore == System.DateTime.MinValue) return "";
            return dtValore.ToString("ddMMyyyy", CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Reads a transfer file into the table strTableName of ds: one record a line, each column
        /// taking in order the characters its ExtLenCampoOrg gives (a column of length 0 takes
        /// none and stays empty). Text keeps its characters less the trailing blanks; numbers are
        /// read with an optional sign at either end, blank is empty; dates are GGMMAAAA, blank or
        /// zeros empty; flags are set by "X", "S", "1". A line shorter than the record leaves its
        /// last columns empty; a blank line or a Ctrl-Z line ends nothing and is skipped. A missing
        /// file leaves the table as it is.
        /// </summary>
        public static void FileAsciiToDs(DataSet ds, string strFile, string strTableName)
        {
            DataTable dt = ds.Tables[strTableName];
            if (dt == null || !File.Exists(strFile)) return;
            foreach (string strRiga in File.ReadAllLines(strFile, Encoding.Latin1))
            {
                string strRec = strRiga.TrimEnd('\x1A');
                if (strRec.Trim().Length == 0) continue;
                DataRow dr = dt.NewRow();
                int intPos = 0;
                foreach (DataColumn dc in dt.Columns)
                {
                    int intLen = LenCampo(dc);
                    if (intLen <= 0) continue;
                    string strCampo = intPos >= strRec.Length ? "" : strRec.Substring(intPos, System.Math.Min(intLen, strRec.Length - intPos));
                    intPos += intLen;
                    dr[dc] = Converti(strCampo, dc.DataType);
                }
                dt.Rows.Add(dr);
            }
        }

        /// <summary>
        /// The width of a column in the record (its ExtLenCampoOrg; 0 when it has none).
        /// </summary>
        public static int LenCampo(DataColumn dc)
        {
            object o = dc.ExtendedProperties["ExtLenCampoOrg"];
            return o == null ? 0 : System.Convert.ToInt32(o);
        }

        /// <summary>
        /// The value of one field of a record for a column of type tipo (DBNull when empty).
        /// </summary>
        public static object Converti(string strCampo, System.Type tipo)
        {
            string s = strCampo ?? "";
            if (tipo == typeof(string)) return s.TrimEnd();
            string t = s.Trim();
            if (tipo == typeof(bool)) return Calcoli.ValBool(t);
            if (tipo == typeof(System.DateTime))
            {
                if (t.Length != 8 || t.Trim('0').Length == 0) return System.DBNull.Value;
                if (System.DateTime.TryParseExact(t, "ddMMyyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out System.DateTime d)) return d;
                return System.DBNull.Value;
            }
            if (t.Length == 0) return System.DBNull.Value;
            bool bolNeg = false;
            if (t.EndsWith("-")) { bolNeg = true; t = t.Substring(0, t.Length - 1).Trim(); }
            else if (t.StartsWith("-")) { bolNeg = true; t = t.Substring(1).Trim(); }
            else if (t.StartsWith("+")) t = t.Substring(1).Trim();
            decimal v = Calcoli.Val(t);
            if (bolNeg) v = -v;
            return System.Convert.ChangeType(v, tipo, CultureInfo.InvariantCulture);
        }
    }
}
