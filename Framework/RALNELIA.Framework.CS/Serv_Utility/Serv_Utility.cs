/*
 * Re-exposes the Serv_Utility_v3 utilities under this namespace without copying their logic. Most
 * classes are empty subclasses, so their inherited members run the v3 code. Static members are
 * forwarded explicitly, and CommonLibrary's properties read and write v3's static fields, so
 * settings made through either namespace are shared. Configuration and Utils add overloads that
 * take or return this namespace's types and convert them to v3's before delegating.
 */
using System.Threading.Tasks;

// The same utilities under the namespace the older programs (the 760 transfer) name: each class
// here is the Serv_Utility_v3 one, reached through this name.
namespace RALNELIA.Framework.CS.Base.Serv_Utility
{
    public class Calcoli : Serv_Utility_v3.Calcoli { }

    public class Tracont : Serv_Utility_v3.Tracont { }

    public class DbConfig : Serv_Utility_v3.DbConfig { }

    public class Configuration : Serv_Utility_v3.Configuration
    {
        /// <summary>
        /// The `new` modifier hides the base method so callers receive this namespace's DbConfig.
        /// LeggiDbConfig is generic, so it fills and returns this subtype and still points
        /// ConnessioneDB at the values it read.
        /// </summary>
        public static new DbConfig InitializeDbConfig(string strDir)
        {
            return LeggiDbConfig(new DbConfig(), strDir);
        }
    }

    public class TrasferimentiEventHandler : Serv_Utility_v3.TrasferimentiEventHandler { }

    public class Utils : Serv_Utility_v3.Utils
    {
        public static string CreateFullNameFile(FileTypeForCreate eTipo, string strPrefisso, string strEstensione)
        {
            // This namespace's enum values equal v3's, so the cast maps both Scarico and
            // FileFisico to v3's Scarico.
            return Serv_Utility_v3.Utils.CreateFullNameFile((Serv_Utility_v3.FileTypeForCreate)eTipo, strPrefisso, strEstensione);
        }

        /// <summary>
        /// PrintFile on a worker thread.
        /// </summary>
        public static Task PrintFile_Async(string strFile, bool bolAttendi, string strDrvPrg)
        {
            // The task completes when PrintFile returns, and any exception it throws surfaces
            // through the task rather than at this call.
            return Task.Run(() => PrintFile(strFile, bolAttendi, strDrvPrg));
        }
    }

    public static class CommonLibrary
    {
        public static class Ambient
        {
            /// <summary>
            /// These are properties rather than fields, so every get and set goes to v3's static
            /// field: a year set here is the one v3 code reads.
            /// </summary>
            public static string Anno_Corr { get => Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr; set => Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr = value; }
            public static string Anno_Prec { get => Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec; set => Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec = value; }
        }

        public static class Path
        {
            /// <summary>
            /// Like Ambient, each path forwards to the single v3 field of the same name.
            /// </summary>
            public static string Prg { get => Serv_Utility_v3.CommonLibrary.Path.Prg; set => Serv_Utility_v3.CommonLibrary.Path.Prg = value; }
            public static string Tab { get => Serv_Utility_v3.CommonLibrary.Path.Tab; set => Serv_Utility_v3.CommonLibrary.Path.Tab = value; }
            public static string Log { get => Serv_Utility_v3.CommonLibrary.Path.Log; set => Serv_Utility_v3.CommonLibrary.Path.Log = value; }
            public static string Elab { get => Serv_Utility_v3.CommonLibrary.Path.Elab; set => Serv_Utility_v3.CommonLibrary.Path.Elab = value; }
            public static string Tmp { get => Serv_Utility_v3.CommonLibrary.Path.Tmp; set => Serv_Utility_v3.CommonLibrary.Path.Tmp = value; }
            public static string Cfg { get => Serv_Utility_v3.CommonLibrary.Path.Cfg; set => Serv_Utility_v3.CommonLibrary.Path.Cfg = value; }
            public static string Arc { get => Serv_Utility_v3.CommonLibrary.Path.Arc; set => Serv_Utility_v3.CommonLibrary.Path.Arc = value; }
        }
    }

    public static class StringExtensions
    {
        /// <summary>
        /// A null string gives null, as in v3; otherwise the first n characters, or the whole
        /// string when it is shorter.
        /// </summary>
        public static string Left(this string s, int n) => Serv_Utility_v3.StringExtensions.Left(s, n);
        public static string Right(this string s, int n) => Serv_Utility_v3.StringExtensions.Right(s, n);

        /// <summary>
        /// The text as an amount, as Calcoli.ValLong reads it.
        /// </summary>
        public static long ValLong(this string s) => Serv_Utility_v3.Calcoli.ValLong(s);
    }

    /// <summary>
    /// The kinds of file Utils.CreateFullNameFile names.
    /// </summary>
    public enum FileTypeForCreate
    {
        /// <summary>
        /// FileFisico and Scarico share one value, so the two members compare equal.
        /// </summary>
        Scarico = Serv_Utility_v3.FileTypeForCreate.Scarico,
        /// <summary>
        /// The 760 transfer's name for the same report file.
        /// </summary>
        FileFisico = Serv_Utility_v3.FileTypeForCreate.Scarico
    }
}
