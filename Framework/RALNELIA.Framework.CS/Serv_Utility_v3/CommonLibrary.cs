namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    /// <summary>
    /// The settings a run shares: the years it works on and the folders of the procedure, relative
    /// to a drive (e.g. Prg "\ROOT\2024\750-2024", Tab its ARCHIVI folder).
    /// </summary>
    public static class CommonLibrary
    {
        public static class Ambient
        {
            public static string Anno_Corr = "";
            public static string Anno_Prec = "";
        }

        public static class Path
        {
            public static string Prg = "";
            public static string Tab = "";
            public static string Log = "";
            public static string Elab = "";
            public static string Tmp = "";
            public static string Cfg = "";
            public static string Arc = "";
        }
    }
}
