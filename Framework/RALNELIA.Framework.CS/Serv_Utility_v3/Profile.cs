using System.Collections.Generic;
using System.Diagnostics;
using System.IO;

namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    /// <summary>
    /// Times the steps of a run: each BeginTime_Net opens a step, the next EndTime_Net closes the
    /// latest open one and logs its name and length.
    /// </summary>
    public class Profile
    {
        private readonly Stack<Stopwatch> _stkTempi = new Stack<Stopwatch>();
        private bool _bolAbilitato = false;
        private string _strFile;

        /// <summary>
        /// Turns the log on: into strFile, or to the console when it is null.
        /// </summary>
        public void EnableLogTiming_Net(string strFile)
        {
            _bolAbilitato = true;
            _strFile = strFile;
        }

        public void BeginTime_Net()
        {
            _stkTempi.Push(Stopwatch.StartNew());
        }

        /// <summary>
        /// With no step open it logs nothing.
        /// </summary>
        public void EndTime_Net(string strPasso)
        {
            if (_stkTempi.Count == 0) return;
            Stopwatch sw = _stkTempi.Pop();
            sw.Stop();
            if (!_bolAbilitato) return;
            string strRiga = strPasso + ": " + sw.ElapsedMilliseconds + " ms";
            if (string.IsNullOrEmpty(_strFile)) System.Console.WriteLine(strRiga);
            else File.AppendAllText(_strFile, strRiga + System.Environment.NewLine);
        }
    }
}
