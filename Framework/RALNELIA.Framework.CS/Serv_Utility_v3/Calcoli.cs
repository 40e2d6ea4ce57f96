using System.Globalization;
using System.Text;

namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    /// <summary>
    /// Conversions of the values of the transfer files and the returns.
    /// </summary>
    public class Calcoli
    {
        /// <summary>
        /// The number a text stands for: blank is 0; the text is read in the current culture (as
        /// ToString writes it), else with a dot for decimals, else its leading sign and digits
        /// ("12abc" is 12, "abc" is 0).
        /// </summary>
        public static decimal Val(string strValore)
        {
            string s = (strValore ?? "").Trim();
            if (s.Length == 0) return 0m;
            if (decimal.TryParse(s, NumberStyles.Float, CultureInfo.CurrentCulture, out decimal d)) return d;
            if (decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, out d)) return d;
            var sb = new StringBuilder();
            int i = 0;
            if (i < s.Length && (s[i] == '-' || s[i] == '+')) sb.Append(s[i++]);
            bool bolPunto = false;
            for (; i < s.Length; i++)
            {
                char c = s[i];
                if (char.IsDigit(c)) sb.Append(c);
                else if ((c == '.' || c == ',') && !bolPunto) { bolPunto = true; sb.Append('.'); }
                else break;
            }
            return decimal.TryParse(sb.ToString(), NumberStyles.Float, CultureInfo.InvariantCulture, out d) ? d : 0m;
        }

        /// <summary>
        /// Val rounded to the unit, halves away from zero (10.5 is 11, -10.5 is -11). A value past
        /// the type's range throws OverflowException.
        /// </summary>
        public static long ValLong(string strValore)
        {
            return decimal.ToInt64(decimal.Round(Val(strValore), 0, System.MidpointRounding.AwayFromZero));
        }

        public static int ValInt(string strValore)
        {
            return decimal.ToInt32(decimal.Round(Val(strValore), 0, System.MidpointRounding.AwayFromZero));
        }

        public static short ValShort(string strValore)
        {
            return decimal.ToInt16(decimal.Round(Val(strValore), 0, System.MidpointRounding.AwayFromZero));
        }

        public static long ValLong(object objValore) => ValLong(objValore?.ToString());
        public static int ValInt(object objValore) => ValInt(objValore?.ToString());
        public static short ValShort(object objValore) => ValShort(objValore?.ToString());

        /// <summary>
        /// "X", "S", "1", "True" (any case) are true; anything else false.
        /// </summary>
        public static bool ValBool(string strValore)
        {
            string s = (strValore ?? "").Trim().ToUpperInvariant();
            return s == "X" || s == "S" || s == "1" || s == "TRUE";
        }

        /// <summary>
        /// An amount rounded to the euro, halves away from zero.
        /// </summary>
        public static long RndEuro(decimal decValore)
        {
            return decimal.ToInt64(decimal.Round(decValore, 0, System.MidpointRounding.AwayFromZero));
        }

        /// <summary>
        /// Turns a GGMMAAAA date into AAAAMMGG ("31122023" gives "20231231"); separators are
        /// dropped first. Text that is not 8 digits then comes back as it is, blank as "".
        /// </summary>
        public static string GiraDataGGMMAAAA(string strData)
        {
            string s = (strData ?? "").Trim();
            if (s.Length == 0) return "";
            var sb = new StringBuilder();
            foreach (char c in s) if (char.IsDigit(c)) sb.Append(c);
            string d = sb.ToString();
            if (d.Length != 8) return s;
            return d.Substring(4, 4) + d.Substring(2, 2) + d.Substring(0, 2);
        }

        /// <summary>
        /// Lays the characters of a value into a mask: each '#' takes the next character, every
        /// other mask character is written as it is ("31122023" with "##/##/####" gives
        /// "31/12/2023"). A short value leaves the rest of the mask's '#' as blanks.
        /// </summary>
        public static string FormattaDato(string strValore, string strMaschera)
        {
            string s = strValore ?? "";
            var sb = new StringBuilder();
            int i = 0;
            foreach (char m in strMaschera ?? "")
            {
                if (m == '#') sb.Append(i < s.Length ? s[i++] : ' ');
                else sb.Append(m);
            }
            return sb.ToString();
        }

        /// <summary>
        /// Today as GGMMAAAA.
        /// </summary>
        public static string RetCurDate()
        {
            return System.DateTime.Now.ToString("ddMMyyyy", CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Now as HHMMSS.
        /// </summary>
        public static string RetCurTime()
        {
            return System.DateTime.Now.ToString("HHmmss", CultureInfo.InvariantCulture);
        }
    }
}
