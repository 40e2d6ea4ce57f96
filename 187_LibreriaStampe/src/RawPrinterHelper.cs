/*
 * The commands are joined into one text with CR LF after each, encoded with Encoding.Default and
 * sent through the spooler in a fixed order: open printer, start document, start page, write, end
 * page, end document, close printer. The result is true only when every byte was written.
 */
using System;
using System.Collections.ObjectModel;
using System.Runtime.InteropServices;
using System.Text;

namespace LibreriaStampe
{
    /// <summary>
    /// Sends text as raw data to a Windows printer through the spooler (winspool), so a label
    /// printer gets its own command language untouched by the driver.
    /// </summary>
    public static class RawPrinterHelper
    {
        /// <summary>
        /// The field order matches the spooler's DOC_INFO_1 structure. pOutputFile stays null, so
        /// the job goes to the printer's port and not to a file.
        /// </summary>
        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
        private class DOCINFO
        {
            public string pDocName;
            public string pOutputFile;
            public string pDataType;
        }

        [DllImport("winspool.drv", EntryPoint = "OpenPrinterW", SetLastError = true, CharSet = CharSet.Unicode)]
        private static extern bool OpenPrinter(string nomestampante, out IntPtr hPrinter, IntPtr pd);
        [DllImport("winspool.drv", SetLastError = true)]
        private static extern bool ClosePrinter(IntPtr hPrinter);
        [DllImport("winspool.drv", EntryPoint = "StartDocPrinterW", SetLastError = true, CharSet = CharSet.Unicode)]
        private static extern bool StartDocPrinter(IntPtr hPrinter, int level, [In] DOCINFO di);
        [DllImport("winspool.drv", SetLastError = true)]
        private static extern bool EndDocPrinter(IntPtr hPrinter);
        [DllImport("winspool.drv", SetLastError = true)]
        private static extern bool StartPagePrinter(IntPtr hPrinter);
        [DllImport("winspool.drv", SetLastError = true)]
        private static extern bool EndPagePrinter(IntPtr hPrinter);
        [DllImport("winspool.drv", SetLastError = true)]
        private static extern bool WritePrinter(IntPtr hPrinter, byte[] dati, int lunghezza, out int scritti);

        /// <summary>Sends each command as one line, in order, as a single job.</summary>
        public static bool SendStringToPrinter(string nomestampante, ObservableCollection<string> comandi)
        {
            var testo = new StringBuilder();
            foreach (var comando in comandi)
                testo.Append(comando).Append("\r\n");
            // The last command is followed by CR LF as well, so commands A and B go out as A CR LF
            // B CR LF.
            return SendBytesToPrinter(nomestampante, Encoding.Default.GetBytes(testo.ToString()));
        }

        private static bool SendBytesToPrinter(string nomestampante, byte[] dati)
        {
            // A printer name that can't be opened returns false at once, and there is no handle to
            // close.
            if (!OpenPrinter(nomestampante, out IntPtr hPrinter, IntPtr.Zero))
                return false;
            bool esito = false;
            try
            {
                // The RAW data type makes the spooler pass the bytes to the printer unchanged.
                var di = new DOCINFO { pDocName = "Etichette", pDataType = "RAW" };
                if (StartDocPrinter(hPrinter, 1, di))
                {
                    if (StartPagePrinter(hPrinter))
                    {
                        // A short write counts as a failure even when WritePrinter returns true.
                        esito = WritePrinter(hPrinter, dati, dati.Length, out int scritti) && scritti == dati.Length;
                        EndPagePrinter(hPrinter);
                    }
                    // The page and the document are ended even after a failed write, so no job is
                    // left open.
                    EndDocPrinter(hPrinter);
                }
            }
            finally
            {
                ClosePrinter(hPrinter);
            }
            return esito;
        }
    }
}
