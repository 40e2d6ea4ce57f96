using System;
using System.IO;
using System.Xml.Serialization;

using Microsoft.Win32;

using Custom.CeFCom;

using Newtonsoft.Json;

namespace RegistratoriCassaRT
{
    internal partial class Program
    {
        /// <summary>
        /// Static field rather than property, so it is shared by every method of the partial class
        /// and stays null until some code assigns the device object.
        /// </summary>
        static public CeFCom CUSRT;

        static public string Protocollo { get; set; }
        static public string ReadData { get; set; }

        static public string Risposta { get; set; }

        static public string Matricola { get; set; }

        static public string ModelloRT { get; set; }

        static public string VersioneFWRT { get; set; }

        static public string NrScontrino { get; set; }

        static public string DataScontrino { get; set; }

        static public string NrChiusura { get; set; }

        /// <summary>
        /// Kept as a DateTime, unlike the other receipt and closure values, which are strings;
        /// DataChiusuraRT holds a separate string form.
        /// </summary>
        static public DateTime DataChiusura { get; set; }

        static public string DataChiusuraRT { get; set; }

        /// <summary>
        /// Both writers are static and shared; whoever opens them must flush and close them.
        /// </summary>
        static public StreamWriter SwRt { get; set; }
        static public StreamWriter SwLogRt { get; set; }

        static public string PercorsoOutOlivetti { get; set; }
        /// <summary>
        /// Array and path are set independently, so the file names need not point under
        /// PercorsoOutOlivetti.
        /// </summary>
        static public string[] FileOutOlivetti { get; set; }

        static public string stepcomando { get; set; }
        static public string Quote { get; set; }

        static public string swPausaCopiaInterna { get; set; }
        static public string swPdf { get; set; }
        static public string ComandiCustomWS { get; set; }

        static public SF20_NETc.SF20_NETc HYDRT { get; set; }

        static public RegistratoriCassaRT.CommandIO.Envelope CommandIO { get; set; }
        static public RegistratoriCassaRT.CommandCG.Envelope CommandCG { get; set; }
        static public RegistratoriCassaRT.CommandVoid.Envelope CommandVoid { get; set; }

        static public RegistratoriCassaRT.CommandqueryPrinterStatus.Envelope CommandqueryPrinterStatus { get; set; }
        static public RegistratoriCassaRT.Ditron.DitronStatus DitronStatus { get; set; }
        static public string EsitoOlivettiWS { get; set; }
    }
}
