using System.Collections.Generic;
using System.Diagnostics;
using NLog;

namespace Bridator.Framework.Base.Serv_NLog
{
    /// <summary>
    /// The trace of a run through NLog (logger "Profile"): where the code is (the method, file and
    /// line of a stack frame) and how long a method took between its Ini call and the next call
    /// for the same method. It writes only when the logger's Debug level is on.
    /// </summary>
    public static class Profile
    {
        public enum OpType
        {
            Ini,
            Fin
        }

        private static readonly Logger _log = LogManager.GetLogger("Profile");
        private static readonly Dictionary<string, Stopwatch> _dicTempi = new Dictionary<string, Stopwatch>();

        public static bool IsDebugActive => _log.IsDebugEnabled;

        private static string _Dove(StackFrame sf)
        {
            var m = sf?.GetMethod();
            return (m == null ? "?" : m.DeclaringType?.Name + "." + m.Name) + " (" + System.IO.Path.GetFileName(sf?.GetFileName() ?? "") + ":" + (sf?.GetFileLineNumber() ?? 0) + ")";
        }

        private static string _Metodo(StackFrame sf)
        {
            var m = sf?.GetMethod();
            return m == null ? "?" : m.DeclaringType?.FullName + "." + m.Name;
        }

        /// <summary>
        /// Takes the logging set-up of an NLog configuration file when it exists; otherwise the
        /// set-up stays as it is.
        /// </summary>
        public static void SetProfile(string strFile)
        {
            if (!System.IO.File.Exists(strFile)) return;
            try
            {
                LogManager.Configuration = new NLog.Config.XmlLoggingConfiguration(strFile);
            }
            catch (NLogConfigurationException ex)
            {
                System.Diagnostics.Trace.WriteLine(ex.Message);
            }
        }

        public static void StackFrameLog(StackFrame sf, string strMessaggio)
        {
            _log.Debug("{0}: {1}", _Dove(sf), strMessaggio);
        }

        public static void StackFrameLog(StackFrame sf, OpType eOp, string strMessaggio)
        {
            _log.Debug("{0} {1}: {2}", eOp, _Dove(sf), strMessaggio);
        }

        /// <summary>
        /// Ini starts timing the frame's method; any other call ends it and logs the time.
        /// </summary>
        public static void StackFrameTmr(StackFrame sf, OpType eOp = OpType.Fin)
        {
            string k = _Metodo(sf);
            lock (_dicTempi)
            {
                if (eOp == OpType.Ini)
                {
                    _dicTempi[k] = Stopwatch.StartNew();
                    return;
                }
                if (!_dicTempi.TryGetValue(k, out Stopwatch sw)) return;
                _dicTempi.Remove(k);
                _log.Debug("{0}: {1} ms", _Dove(sf), sw.ElapsedMilliseconds);
            }
        }
    }
}
