namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    public static class StringExtensions
    {
        /// <summary>
        /// The first n characters; the whole string when it is shorter.
        /// </summary>
        public static string Left(this string s, int n)
        {
            if (s == null) return null;
            return s.Length <= n ? s : s.Substring(0, n);
        }

        /// <summary>
        /// The last n characters; the whole string when it is shorter.
        /// </summary>
        public static string Right(this string s, int n)
        {
            if (s == null) return null;
            return s.Length <= n ? s : s.Substring(s.Length - n);
        }
    }
}
