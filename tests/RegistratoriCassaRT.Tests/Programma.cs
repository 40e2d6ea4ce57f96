using System.Diagnostics;
using System.Net;
using System.Net.Sockets;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace RegistratoriCassaRT.Tests
{
    /// <summary>
    /// Runs 138's program from its start, as 187_LibreriaStampe does: one argument (header, then
    /// the payloads, joined by '|'), in a working folder of its own, and its one output line read
    /// back.
    /// </summary>
    internal static class Programma
    {
        public static string NuovaCartella()
        {
            string cartella = Path.Combine(Path.GetTempPath(), "rt-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(cartella);
            return cartella;
        }

        /// <summary>The header 187 builds: type, operation, date, TCP, address, port, model,
        /// copies, serial, pause flag, pdf flag.</summary>
        public static string Testata(string tipo, string operazione, string indirizzo, string matricola, string copie = "1")
        {
            return tipo + "," + operazione + ",14/12/2026,TCP," + indirizzo + ",80,,"+ copie + "," + matricola + ",N,N";
        }

        public static string Esegui(string cartella, string argomento)
        {
            string dll = typeof(RegistratoriCassaRT.Program).Assembly.Location;
            ProcessStartInfo psi = new ProcessStartInfo("dotnet")
            {
                WorkingDirectory = cartella,
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardError = true
            };
            psi.ArgumentList.Add(dll);
            psi.ArgumentList.Add(argomento);
            using Process p = Process.Start(psi);
            string uscita = p.StandardOutput.ReadToEnd();
            string errori = p.StandardError.ReadToEnd();
            Assert.True(p.WaitForExit(60000), "the program did not end");
            Assert.True(p.ExitCode == 0, "exit " + p.ExitCode + ": " + errori);
            return uscita.Replace("\r\n", string.Empty).Replace("\n", string.Empty);
        }

        /// <summary>An address on this machine where nothing listens.</summary>
        public static string IndirizzoChiuso()
        {
            TcpListener l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int porta = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return "127.0.0.1:" + porta;
        }
    }
}
