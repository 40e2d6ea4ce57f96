/*
 * Runs one command against a fiscal cash register and prints a one-line result, choosing how to
 * reach the register from the protocol code in the first argument field. Main joins the arguments,
 * splits them on '|' into a header and the command payloads, and splits the header on ',' into
 * protocol, command and connection settings. Each protocol branch then opens its link (a library
 * object, a COM object, HTTP requests or a shared folder of command and reply files) and calls its
 * helpers in order. The helpers share state only through static fields: ReadData holds the last
 * reply, and Risposta holds either an error or the finished answer. An empty Risposta means the
 * previous step succeeded, so each step checks it before going on. ChiusuraRT prints Risposta,
 * closes both logs and ends the process, and it can be reached from Main's finally or from a
 * helper in the middle of a run.
 */
using System;
using System.IO;
using System.Xml.Serialization;

using Microsoft.Win32;

using Custom.CeFCom;

using Newtonsoft.Json;
using System.Text;
using System.Threading;
using System.Globalization;
using System.IO.Ports;
using System.Security.Cryptography;
using Custom.CeFCom.Enums;
using System.Diagnostics;
using System.Reflection;
using System.Xml;
using System.Collections.ObjectModel;
using System.Net;
using RegistratoriCassaRT.CommandVoid;
using Newtonsoft.Json.Linq;

namespace RegistratoriCassaRT
{
    internal partial class Program
    {
        /// <summary>
        /// COM object used by the non-CUSRT branches of CollegamentoCustom, ComandiCustom and
        /// ChiudiCustom. It is assigned only in CollegamentoCustom's else branch, so on the CUSRT
        /// path it stays null and the CeFWrapper singleton is used instead.
        /// </summary>
        static public CeFCom CUSRT;

        /// <summary>
        /// Protocol code taken from the first comma field of the header. The helpers shared by
        /// CUSRT and CNCRT, and the annulment checks in Main, branch on it, so it must be set
        /// before any of them runs.
        /// </summary>
        static public string Protocollo { get; set; }
        /// <summary>
        /// Data part of the last device reply. ComandiCustom, ComandiHydra, HydraWSEsegui and
        /// DitronWSEsegui clear it before sending, so it is empty after a failed command. Several
        /// branches in Main then cut it at fixed offsets, which relies on the step before them
        /// having succeeded.
        /// </summary>
        static public string ReadData { get; set; }

        /// <summary>
        /// The single output of the run. Empty means the last step succeeded. Text starting with
        /// "Errore" is an error, and other text, such as "RT : ..." or "Scontrino n. : ...", is a
        /// finished answer. Many helpers reset it to empty on entry, so an earlier error is lost
        /// once another command is sent. ChiusuraRT prints whatever it holds at exit.
        /// </summary>
        static public string Risposta { get; set; }

        /// <summary>
        /// Register serial number. It starts from header field 8, trimmed, and several paths read
        /// it from the device when that field is empty. The final receipt line pads it to 11
        /// characters. EseguiWSCustom and the PDF downloads of the CUSRT/CNCRT and CWSRT paths also
        /// use it as both user name and password.
        /// </summary>
        static public string Matricola { get; set; }

        /// <summary>
        /// Model text read from the register. The RT answers pad it to 32 characters, and
        /// ImpostaPausaRtCustom tests its prefix to force the pause before copies.
        /// </summary>
        static public string ModelloRT { get; set; }

        /// <summary>
        /// Firmware release read by HydraWSRT from the "v" reply. It appears only in the HWSRT RT
        /// line.
        /// </summary>
        static public string VersioneFWRT { get; set; }

        /// <summary>
        /// Receipt number of the document just issued. When it is non-empty at the end of several
        /// branches, Main builds the "Scontrino n. : receipt-closure-serial" answer from it. That
        /// code passes it through Convert.ToInt32, so it must hold digits.
        /// </summary>
        static public string NrScontrino { get; set; }

        /// <summary>
        /// Document date cut from the OWSRT annulment or refund payload, as the eight characters
        /// after closure and receipt. It is sent as DOCDATE, and CopiaScontrinoOlivettiWS uses it
        /// as DATETO.
        /// </summary>
        static public string DataScontrino { get; set; }

        /// <summary>
        /// Closure number paired with the receipt number, kept as a four-digit string. Some readers
        /// add one to the value the register reports, as after command 1104 or the "i/" reply;
        /// others, such as LeggiScontrinoHydraWS and VoidEpson, store the value exactly as
        /// received.
        /// </summary>
        static public string NrChiusura { get; set; }

        /// <summary>
        /// Closure date for the OWSRT RT line. LeggiChiusuraOlivettiWS sets it to today minus the
        /// number of days the register reports.
        /// </summary>
        static public DateTime DataChiusura { get; set; }

        /// <summary>
        /// Closure date and time as ddMMyyHHmmss, built by HydraWSRT for the HWSRT RT line.
        /// </summary>
        static public string DataChiusuraRT { get; set; }

        /// <summary>
        /// Per-run trace in rt.txt, recreated at each start. Most exchanges are written to it as
        /// "command@error@reply", so it shows the whole conversation of the last run.
        /// </summary>
        static public StreamWriter SwRt { get; set; }
        /// <summary>
        /// Cumulative log in logrt.txt, opened for append. It receives only the start time, the raw
        /// arguments and the final answer of each run.
        /// </summary>
        static public StreamWriter SwLogRt { get; set; }

        /// <summary>
        /// Reply file that AttesaOlivetti waits for: the path of the copied command file,
        /// upper-cased, with EE_IN replaced by EE_OUT.
        /// </summary>
        static public string PercorsoOutOlivetti { get; set; }
        /// <summary>
        /// Lines of the last OLIRT reply file. The third line holds the outcome, which must be
        /// "ESITO : OK." for success. Data lines from the fourth on are read by skipping their
        /// first 11 characters and splitting on ';'.
        /// </summary>
        static public string[] FileOutOlivetti { get; set; }

        /// <summary>
        /// Step label appended to the error text when an exception reaches Main's catch or
        /// MyExceptionHandler. It is cleared at start and set only by the DITRT RT sequence.
        /// </summary>
        static public string stepcomando { get; set; }
        /// <summary>
        /// A single double-quote character, used to build attribute values in the XML text of the
        /// CWSRT requests.
        /// </summary>
        static public string Quote { get; set; }

        /// <summary>
        /// "S" makes the CUSRT/CNCRT and CWSRT paths wait five seconds before printing extra
        /// copies. It comes from header field 9, and ImpostaPausaRtCustom sets it to "S" for some
        /// models whatever the header asked for.
        /// </summary>
        static public string swPausaCopiaInterna { get; set; }
        /// <summary>
        /// Header field 10. When it is "S" and the copy count is 1, the CUSRT/CNCRT, CWSRT, HYDRT
        /// and HWSRT paths raise the count to 2, so one extra copy is printed.
        /// </summary>
        static public string swPdf { get; set; }
        /// <summary>
        /// Text buffer for the CWSRT XML requests. TestataCustomWS replaces it with the XML
        /// declaration, callers append elements, and PiedeCustomWS writes it to the file that
        /// EseguiWSCustom then loads and posts.
        /// </summary>
        static public string ComandiCustomWS { get; set; }

        /// <summary>
        /// Library connection for the HYDRT path, created by CollegamentoHydRT. ComandiHydra and
        /// ImpostaErroreHyd read the reply and the error from its status.
        /// </summary>
        static public SF20_NETc.SF20_NETc HYDRT { get; set; }

        /// <summary>
        /// Deserialized replies to EPSRT requests, one field per envelope shape. ModelEpson fills
        /// the one that matches the name it is given, and callers then read
        /// Items[0].response.addInfo[0] from it.
        /// </summary>
        static public RegistratoriCassaRT.CommandIO.Envelope CommandIO { get; set; }
        static public RegistratoriCassaRT.CommandCG.Envelope CommandCG { get; set; }
        static public RegistratoriCassaRT.CommandVoid.Envelope CommandVoid { get; set; }

        /// <summary>
        /// Reply to the EPSRT status query. The EPSRT CMD branch and LeggiMatricolaEpson read
        /// fields from its first item.
        /// </summary>
        static public RegistratoriCassaRT.CommandqueryPrinterStatus.Envelope CommandqueryPrinterStatus { get; set; }
        /// <summary>
        /// Status of the last DITRT command line, set by the "status" request that DitronWSEsegui
        /// sends after each "cmd". Its code reports an error, and its msg carries the answer of an
        /// INFO line.
        /// </summary>
        static public RegistratoriCassaRT.Ditron.DitronStatus DitronStatus { get; set; }
        /// <summary>
        /// Outcome code of the last OWSRT annulment or refund check, taken from the first extraInfo
        /// of command index 0. Main branches on "0", "1", "2" and "3".
        /// </summary>
        static public string EsitoOlivettiWS { get; set; }

        /// <summary>
        /// Entry point. The arguments form one request: a header of comma fields (0 protocol, 1
        /// command, 4 host or folder, 5 port or command file, 6 transport for HYDRT, 7 copy count,
        /// 8 serial, 9 pause flag, 10 PDF flag) followed by one payload after each '|'. The result
        /// is never returned; it is printed by ChiusuraRT.
        /// </summary>
        static void Main(string[] args)
        {

            // Cleared so that only a step label set during this run can reach the error text.
            stepcomando = string.Empty;
            // Both logs are opened before anything else, because the unhandled-exception handler
            // and ChiusuraRT write to them. logrt.txt is appended to, while rt.txt below is
            // recreated on each run.
            SwLogRt = new StreamWriter("logrt.txt", true);
            SwLogRt.WriteLine("Inizio collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            SwRt = new StreamWriter("rt.txt");
            SwRt.WriteLine("Inizio collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            // An Italian culture is installed on the thread, with ',' as decimal separator, '.' as
            // group separator and dd/MM/yyyy as short date. Convert and DateTime.ToString in every
            // helper then use it; the name AttesaOlivetti gives to the copied command file depends
            // on this date format.
            CultureInfo myCIintl = new CultureInfo("it-IT");
            DateTimeFormatInfo dtfi = myCIintl.DateTimeFormat;
            myCIintl.NumberFormat.NumberDecimalSeparator = ",";
            myCIintl.NumberFormat.NumberGroupSeparator = ".";
            CompareInfo myComp = new CultureInfo("it-IT").CompareInfo;
            dtfi.ShortDatePattern = "dd/MM/yyyy";
            dtfi.DateSeparator = "/";
            System.Threading.Thread.CurrentThread.CurrentCulture = myCIintl;
            System.Threading.Thread.CurrentThread.CurrentUICulture = myCIintl;
            AppDomain currentDomain = AppDomain.CurrentDomain;
            // Registered only after both logs are open, because the handler ends by calling
            // ChiusuraRT, which writes to them.
            currentDomain.UnhandledException += new UnhandledExceptionEventHandler(MyExceptionHandler);
            SwRt.WriteLine("Fine impostazioni " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            StringBuilder sb = new StringBuilder();
            // The arguments are appended with nothing between them, so a request the shell split
            // at spaces loses those spaces. Each argument is also echoed to both logs as received.
            for (int i1 = 0; i1 < args.Length; i1++)
            {
                sb.Append(args[i1]);
                SwRt.WriteLine(args[i1]);
                SwLogRt.WriteLine(args[i1]);
            }
            // Lista1[0] is the header and Lista1[1] onward are the payloads sent to the register,
            // in order. Example: "CUSRT,V,...|A|B" gives the header, then "A", then "B".
            string[] Lista1 = sb.ToString().Split('|');
            string[] Lista2 = Lista1[0].Split(',');
            Protocollo = Lista2[0];
            // This read and the reads of fields 8 to 10 below happen outside the try block. A
            // header with fewer than eleven fields therefore throws here and ends through
            // MyExceptionHandler rather than Main's catch.
            string cmd = Lista2[1];
            SwRt.WriteLine(Protocollo);
            SwRt.WriteLine(cmd);
            Quote = "\"";
            // Every value that can end up in the answer starts empty, so the final "Scontrino n."
            // line is built only when a branch actually read a receipt number.
            NrScontrino = string.Empty;
            NrChiusura = string.Empty;
            Matricola = string.Empty;
            ModelloRT = string.Empty;
            Risposta = string.Empty;
            Matricola = Lista2[8];
            if (!string.IsNullOrEmpty(Matricola))
                Matricola = Matricola.Trim();
            // Fields 9 and 10 are taken as they stand; only the exact value "S" switches either
            // option on.
            swPausaCopiaInterna = Lista2[9];
            swPdf = Lista2[10];
            SwRt.WriteLine("Fine valori iniziali " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            // Outcome of the last AttesaOlivetti call in the OLIRT branch; each step there runs
            // only when the one before it returned true.
            bool esito = true;
            try
            {
                switch (Protocollo)
                {
                    // CUSRT and CNCRT share one local command flow. Where the two differ, CNCRT
                    // trims the annulment-check reply to bridator first character before it is
                    // compared.
                    case "CUSRT":
                    case "CNCRT":
                    SwRt.WriteLine("Collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        // Opens the link and, when the header gave no serial, reads it from the
                        // register. A failed open leaves Risposta set, so no command runs and that
                        // error becomes the answer.
                        CollegamentoCustom(Lista2);
                        
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            SwRt.WriteLine("Inizio comando " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                            switch (cmd)
                            {
                                // CC sends every payload as its own command and stops at the first
                                // one that sets an error. Commands sent before the failing one are
                                // not undone.
                                case "CC":
                                    for (int i = 1; i < Lista1.Length; i++)
                                    {
                                        // ComandiCustom clears Risposta and ReadData before
                                        // sending, so the trace below shows only this payload's
                                        // outcome.
                                        ComandiCustom(Lista1[i]);
                                        // The trace line has the form payload@error@reply, which
                                        // lets each device exchange be matched to bridator result in
                                        // rt.txt.
                                        SwRt.WriteLine(Lista1[i] + "@" + Risposta + "@" + ReadData);
                                        if (!string.IsNullOrEmpty(Risposta))
                                        {
                                            break;
                                        }
                                    }
                                    break;
                                // PDF downloads the receipt PDF over HTTP, and CPDF deletes it on
                                // the register. Payload 1 is the ddMMyyyy date, 2 the closure, 3
                                // the receipt number and, for PDF only, 4 the local folder.
                                case "PDF":
                                    ScaricoPDFCustom(Lista1, Lista2);
                                    break;
                                case "CPDF":
                                    CancellaPDFCustom(Lista1, Lista2);
                                    break;
                                // CG, RG, D and A each send only the first payload; any further
                                // payloads are ignored.
                                case "CG":
                                    ComandiCustom(Lista1[1]);
                                    break;
                                case "RG":
                                    ComandiCustom(Lista1[1]);
                                    break;
                                case "D":
                                    ComandiCustom(Lista1[1]);
                                    break;
                                case "A":
                                    ComandiCustom(Lista1[1]);
                                    break;
                                case "R":
                                    // R has no implementation on this path and returns a fixed
                                    // error text.
                                    Risposta = "Errore - Funzione di ristampa ultimo scontrino non implementata";
                                    break;
                                // IC sends the first payload, waits ten seconds, then sends the
                                // second, but only if the first one succeeded. It needs at least
                                // two payloads.
                                case "IC":
                                    ComandiCustom(Lista1[1]);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        Thread.Sleep(10000);
                                        ComandiCustom(Lista1[2]);
                                    }
                                    break;
                                case "FC":
                                    // FC queries the status with command 1109. When the reply is
                                    // anything other than "00000", only bridator third character is
                                    // returned. ReadData must then be at least 3 characters long.
                                    ComandiCustom("1109");
                                    if (!string.IsNullOrEmpty(ReadData))
                                        if (ReadData != "00000")
                                            Risposta = "CMD : " + ReadData.Substring(2, 1);
                                    break;
                                // AN runs up to three stages on the same document, appending the
                                // stage digit 9, then 8, then 1 to the first payload; each stage
                                // starts only when the previous one answered "1". The optional
                                // tags after it carry their length as a two-digit prefix. Example:
                                // prefix P, an 11-character serial S and an 8-character value D
                                // give "P9" + "11" + S + "08" + D.
                                case "AN":
                                    string pr1 = Lista1[1];
                                    string comando = string.Empty;
                                    comando = pr1 + "9";
                                    // Lista1[2] is indexed without a length check, so AN needs at
                                    // least two payloads. The serial tag is added only when that
                                    // payload is exactly 11 characters long.
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            comando += "11" + Lista1[2];
                                    // The 8-character tag is added only when there are exactly
                                    // three payloads; with a fourth one it is left out.
                                    if (Lista1.Length == 4)
                                        if (Lista1[3] != null)
                                            if (Lista1[3].Length == 8)
                                                comando += "08" + Lista1[3];
                                    ComandiCustom(comando);
                                    // Each stage is traced with its built command, so rt.txt shows
                                    // which stage stopped the chain.
                                    SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // In CNCRT the reply is cut to bridator first character before
                                        // comparing. In CUSRT it is compared whole, so a longer
                                        // reply matches none of "0", "1" or "2" and the chain
                                        // stops without setting an error.
                                        if (Protocollo == "CNCRT")
                                            ReadData = ReadData.Substring(0, 1);
                                        // A reply of "0" or "2" ends the chain with an error, and
                                        // "1" moves on to the next stage.
                                        if (ReadData == "0")
                                        {
                                            Risposta = "Errore - annullamento : Documento non trovato";
                                        }
                                        else if (ReadData == "2")
                                        {
                                            Risposta = "Errore - annullamento : Operazione non permessa";
                                        }
                                        else if (ReadData == "1")
                                        {
                                            // Second stage: the same tags as the first stage, with
                                            // stage digit 8.
                                            comando = pr1 + "8";
                                            if (Lista1[2] != null)
                                                if (Lista1[2].Length == 11)
                                                    comando += "11" + Lista1[2];
                                            if (Lista1.Length == 4)
                                                if (Lista1[3] != null)
                                                    if (Lista1[3].Length == 8)
                                                        comando += "08" + Lista1[3];
                                            ComandiCustom(comando);
                                            SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
                                            if (Protocollo == "CNCRT")
                                                ReadData = ReadData.Substring(0, 1);
                                            if (string.IsNullOrEmpty(Risposta))
                                            {
                                                if (ReadData == "0")
                                                {
                                                    Risposta = "Errore - annullamento : Documento non trovato";
                                                }
                                                else if (ReadData == "2")
                                                {
                                                    Risposta = "Errore - annullamento : Operazione non permessa";
                                                }
                                                else if (ReadData == "1")
                                                {
                                                    // Third stage, with stage digit 1, built the same
                                                    // way.
                                                    comando = pr1 + "1";
                                                    if (Lista1[2] != null)
                                                        if (Lista1[2].Length == 11)
                                                            comando += "11" + Lista1[2];
                                                    if (Lista1.Length == 4)
                                                        if (Lista1[3] != null)
                                                            if (Lista1[3].Length == 8)
                                                                comando += "08" + Lista1[3];
                                                    ComandiCustom(comando);
                                                    SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
                                                    if (Protocollo == "CNCRT")
                                                        ReadData = ReadData.Substring(0, 1);
                                                    if (string.IsNullOrEmpty(Risposta))
                                                    {
                                                        if (ReadData == "0")
                                                        {
                                                            Risposta = "Errore - annullamento : Documento non trovato";
                                                        }
                                                        else if (ReadData == "2")
                                                        {
                                                            Risposta = "Errore - annullamento : Operazione non permessa";
                                                        }
                                                        else if (ReadData == "1")
                                                        {
                                                            // After the last stage, command 1003 gives the new
                                                            // receipt number and 1104 the closure data, as at
                                                            // the end of V and RS.
                                                            ComandiCustom("1003");
                                                            SwRt.WriteLine("1003@" + Risposta + "@" + ReadData);
                                                            if (string.IsNullOrEmpty(Risposta))
                                                            {
                                                                // The receipt number is the four characters at
                                                                // offset 56 of the 1003 reply, so that reply must be
                                                                // at least 60 characters long.
                                                                NrScontrino = ReadData.Substring(56, 4);
                                                                ComandiCustom("1104");
                                                                SwRt.WriteLine("1104@" + Risposta + "@" + ReadData);
                                                            }
                                                            if (string.IsNullOrEmpty(Risposta))
                                                                NrChiusura = (Convert.ToInt32(ReadData.Substring(0, 4)) + 1).ToString("0000");
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                    }
                                    break;
                                // RT builds "RT : " + model padded to 32 + "-" + serial + "-" +
                                // the first 12 characters of the 1106 reply + "-" + the first 4
                                // characters of the 1104 reply. The answer is set only when both
                                // commands succeed; otherwise Risposta holds the error.
                                case "RT":
                                    string Buf1 = "RT : " + ModelloRT.PadRight(32) + "-" + Matricola;
                                    ComandiCustom("1106");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // ReadData now holds the 1106 reply, which must have at
                                        // least 12 characters.
                                        Buf1 += "-" + ReadData.Substring(0, 12);
                                        ComandiCustom("1104");
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            Buf1 += "-" + ReadData.Substring(0, 4);
                                            Risposta = Buf1;
                                        }
                                    }
                                    break;
                                // CMD sends one payload. A reply of exactly "00000" leaves
                                // Risposta empty; any other non-empty reply becomes the answer
                                // "CMD : " + reply.
                                case "CMD":
                                    ComandiCustom(Lista1[1]);
                                    if (!string.IsNullOrEmpty(ReadData))
                                        if (ReadData != "00000")
                                            Risposta = "CMD : " + ReadData;
                                    break;
                                case "V":
                                case "RS":
                                    // V sends every payload from Lista1[1]. RS first uses
                                    // Lista1[1] to Lista1[3] for the document check and the
                                    // suffix-8 step, so bridator body starts at Lista1[3]. Lista1[3] is
                                    // therefore sent both as the optional date tag and as the
                                    // first body payload.
                                    int i1 = 1;
                                    if (cmd == "RS")
                                    {
                                        i1 = 3;
                                        pr1 = Lista1[1];
                                        comando = string.Empty;
                                        // RS repeats the first two AN stages, with digits 9 and 8,
                                        // but not the third. When both pass, the refund body is
                                        // sent from Lista1[3] on.
                                        comando = pr1 + "9";
                                        if (Lista1[2] != null)
                                            if (Lista1[2].Length == 11)
                                                comando += "11" + Lista1[2];
                                        if (Lista1.Length == 4)
                                            if (Lista1[3] != null)
                                                if (Lista1[3].Length == 8)
                                                    comando += "08" + Lista1[3];
                                        ComandiCustom(comando);
                                        SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            if (Protocollo == "CNCRT")
                                                ReadData = ReadData.Substring(0, 1);
                                            if (ReadData == "0")
                                            {
                                                Risposta = "Errore - annullamento : Documento non trovato";
                                            }
                                            else if (ReadData == "2")
                                            {
                                                Risposta = "Errore - annullamento : Operazione non permessa";
                                            }
                                            else if (ReadData == "1")
                                            {
                                                comando = pr1 + "8";
                                                if (Lista1[2] != null)
                                                    if (Lista1[2].Length == 11)
                                                        comando += "11" + Lista1[2];
                                                if (Lista1.Length == 4)
                                                    if (Lista1[3] != null)
                                                        if (Lista1[3].Length == 8)
                                                            comando += "08" + Lista1[3];
                                                ComandiCustom(comando);
                                                SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
                                                if (Protocollo == "CNCRT")
                                                    ReadData = ReadData.Substring(0, 1);
                                                if (string.IsNullOrEmpty(Risposta))
                                                {
                                                    if (ReadData == "0")
                                                    {
                                                        Risposta = "Errore - annullamento : Documento non trovato";
                                                    }
                                                    else if (ReadData == "2")
                                                    {
                                                        Risposta = "Errore - annullamento : Operazione non permessa";
                                                    }
                                                }
                                            }
                                        }
                                    }
                                    // The body goes one payload at a time and stops at the first
                                    // error. With V the start index is 1, and with RS it is 3.
                                    if (string.IsNullOrEmpty(Risposta))
                                        for (int i = i1; i < Lista1.Length; i++)
                                        {
                                            ComandiCustom(Lista1[i]);
                                            SwRt.WriteLine(Lista1[i] + "@" + Risposta + "@" + ReadData);
                                            if (!string.IsNullOrEmpty(Risposta))
                                            {
                                                break;
                                            }
                                        }
                                    // Only a trace line is written here; no command is sent.
                                    if (string.IsNullOrEmpty(Risposta))
                                        SwRt.WriteLine("1008@" + Matricola);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // 1003 and 1104 read the receipt number and the closure,
                                        // as in the third AN stage. Each runs only if everything
                                        // before it went through.
                                        ComandiCustom("1003");
                                        SwRt.WriteLine("1003@" + Risposta + "@" + ReadData);
                                    }
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        NrScontrino = ReadData.Substring(56, 4);
                                        ComandiCustom("1104");
                                        SwRt.WriteLine("1104@" + Risposta + "@" + ReadData);
                                    }
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        NrChiusura = (Convert.ToInt32(ReadData.Substring(0, 4)) + 1).ToString("0000");
                                        // Header field 7 is the copy count, and the loop below
                                        // sends 4007 once for each copy beyond the first. Example:
                                        // 3 gives two 4007 commands; 1 with swPdf "S" becomes 2
                                        // and gives one.
                                        int swcopia = Convert.ToInt32(Lista2[7]);
                                        if (swcopia == 1)
                                            if (swPdf == "S")
                                                swcopia = 2;
                                        if (swcopia > 1)
                                        {
                                            // The connection is closed and reopened before the
                                            // copies are printed. A failing reconnect is not
                                            // checked here. Bridator message is cleared if the copy
                                            // loop breaks, and is otherwise reported as the
                                            // result.
                                            ChiudiCustom(Lista2);
                                            CollegamentoCustom(Lista2);
                                            // The five-second pause comes from header field 9, or
                                            // from ImpostaPausaRtCustom for some models.
                                            if (swPausaCopiaInterna == "S")
                                                Thread.Sleep(5000);
                                            for (int j5 = 1; j5 < swcopia; j5++)
                                            {
                                                // ComandiCustom treats error 256 on 4007 as success
                                                // with empty data, so the loop goes on after that
                                                // code.
                                                ComandiCustom("4007");
                                                SwRt.WriteLine("4007-" + j5.ToString() + "@" + Risposta + "@" + ReadData);
                                                if (!string.IsNullOrEmpty(Risposta))
                                                {
                                                    Risposta = string.Empty;
                                                    break;
                                                }
                                            }
                                        }
                                    }
                                    break;
                                default:
                                    break;
                            }
                            // Here a non-empty Risposta is either an error or a finished answer
                            // such as the RT or CMD line; in both cases the link is not closed and
                            // the text goes out unchanged. Only an empty Risposta closes the link,
                            // and a receipt number read earlier then becomes the final line.
                            if (string.IsNullOrEmpty(Risposta))
                            {
                                ChiudiCustom(Lista2);
                                if (!string.IsNullOrEmpty(NrScontrino))
                                {
                                    if (string.IsNullOrEmpty(Matricola))
                                        Matricola = "           ";
                                    // Example: NrScontrino "42", NrChiusura "124" and serial "ABC"
                                    // give "Scontrino n. : 0042-0124-ABC" followed by eight
                                    // spaces, because the serial is padded to 11. Both numbers go
                                    // through Convert.ToInt32, so text that is not a number throws
                                    // and ends in Main's catch.
                                    Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                    SwRt.WriteLine("Finale@" + Risposta);
                                }
                            }
                            SwRt.WriteLine("Fine comando " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        }
                        break;
                    // CWSRT keeps no open connection: every helper posts one XML document to the
                    // register over HTTP, authenticated with the serial. This path never reads the
                    // serial from the device, so it must come from the header.
                    case "CWSRT":
                        switch (cmd)
                        {
                            case "RT":
                                // LeggiRTCustomWS fills ModelloRT, NrChiusura and, from directIO
                                // 1106, ReadData. The first of its three requests to fail stops
                                // it.
                                LeggiRTCustomWS(Lista2);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    string Buf2 = "RT : " + ModelloRT.PadRight(32) + "-" + Matricola;
                                    // The first 12 characters of the 1106 buffer, as on the local
                                    // RT line, followed by the closure number from getInfo exactly
                                    // as read.
                                    Buf2 += "-" + ReadData.Substring(0, 12);
                                    Buf2 += "-" + NrChiusura;
                                    Risposta = Buf2;
                                }
                                break;
                            case "CMD":
                                // The request is scontrino.txt as it stands, and its responseBuf
                                // becomes ReadData. The answer is "CMD : " + ReadData, even when
                                // that is empty.
                                LeggiCMDCustomWS(Lista2, Lista1, "CMD");
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + ReadData;
                                break;
                            case "CG":
                                LeggiCMDCustomWS(Lista2, Lista1, "CG");
                                break;
                            case "RG":
                                LeggiCMDCustomWS(Lista2, Lista1, "RG");
                                break;
                            case "D":
                                LeggiCMDCustomWS(Lista2, Lista1, "D");
                                break;
                            case "A":
                                LeggiCMDCustomWS(Lista2, Lista1, "A");
                                break;
                            case "R":
                                Risposta = "Errore - Funzione di ristampa ultimo scontrino non implementata";
                                break;
                            case "IC":
                                // IC runs the web-service call twice, ten seconds apart, the
                                // second time only if the first succeeded. Lista1 needs four
                                // entries for the first call and seven for the second, because
                                // entries 4 to 6 are copied in only then.
                                string[] comando2 = new string[4];
                                comando2[0] = Lista1[0];
                                comando2[1] = Lista1[1];
                                comando2[2] = Lista1[2];
                                comando2[3] = Lista1[3];
                                LeggiCMDCustomWS(Lista2, comando2, "CMD");
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    Thread.Sleep(10000);
                                    comando2[1] = Lista1[4];
                                    comando2[2] = Lista1[5];
                                    comando2[3] = Lista1[6];
                                    LeggiCMDCustomWS(Lista2, comando2, "CMD");
                                }
                                break;
                            case "FC":
                                // CtrCartaCustomWS returns "1" or "0" from the printer status
                                // string.
                                Risposta = "CMD : " + CtrCartaCustomWS(Lista2);
                                break;
                            case "AN":
                                // The check is scontrino.txt posted under the label "ANC". Its
                                // responseBuf, now in ReadData, decides what happens: "0" and "2"
                                // are errors, and any other value goes on to the real annulment.
                                LeggiCMDCustomWS(Lista2, Lista1, "ANC");
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    // On this path a "0" is reported as a document stored on
                                    // another register, while the local path reports the same code
                                    // as document not found.
                                    if (ReadData == "0")
                                    {
                                        Risposta = "Errore - annullamento : Doc memorizzato su altro RT";
                                    }
                                    else if (ReadData == "2")
                                    {
                                        Risposta = "Errore - annullamento : Operazione non permessa";
                                    }
                                    else
                                    {
                                        // Before the second send, the request file is edited in
                                        // place: in its third non-empty line the character at
                                        // index 128 is replaced with "0", so that line must be at
                                        // least 129 characters long. The file is split on CR and
                                        // LF with empty entries dropped, so the rewritten file has
                                        // no blank lines and uses WriteLine's line ending.
                                        string Buf2 = System.IO.File.ReadAllText("scontrino.txt");
                                        char[] delimiterChars = { '\r', '\n' };
                                        string[] lbuf2 = Buf2.Split(delimiterChars, StringSplitOptions.RemoveEmptyEntries);
                                        lbuf2[2] = lbuf2[2].Substring(0, 128) + "0" + lbuf2[2].Substring(129);
                                        StreamWriter sw2 = new StreamWriter("scontrino.txt");
                                        for (int i3 = 0; i3 < lbuf2.Length; i3++)
                                        {
                                            sw2.WriteLine(lbuf2[i3]);
                                        }
                                        sw2.Close();
                                        // The request is sent again under the label "AN", which
                                        // reads nClose and fiscalDoc into NrChiusura and
                                        // NrScontrino.
                                        LeggiCMDCustomWS(Lista2, Lista1, "AN");
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            // Unlike the other receipt lines, the numbers are used
                                            // exactly as received, without four-digit formatting
                                            // or serial padding. The closure and serial are added
                                            // only when a closure number came back.
                                            Risposta = "Scontrino n. : " + NrScontrino + "-";
                                            if (!string.IsNullOrEmpty(NrChiusura))
                                                Risposta += NrChiusura + "-" + Matricola;
                                        }
                                    }
                                }
                                break;
                            case "V":
                                // LeggiCMDCustomWS with "V" reads nClose and fiscalDoc; the copies
                                // are then printed with printDuplicateReceipt.
                                LeggiCMDCustomWS(Lista2, Lista1, cmd);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    // Same copy rule as the local path: the count minus one
                                    // duplicates, with 1 raised to 2 when swPdf is "S".
                                    int swcopia = Convert.ToInt32(Lista2[7]);
                                    if (swcopia == 1)
                                        if (swPdf == "S")
                                            swcopia = 2;
                                    if (swcopia > 1)
                                    {
                                        // The pause flag is taken only from the header here,
                                        // because ImpostaPausaRtCustom runs only from
                                        // CollegamentoCustom.
                                        if (swPausaCopiaInterna == "S")
                                            Thread.Sleep(5000);
                                        for (int j5 = 1; j5 < swcopia; j5++)
                                        {
                                            RistampaScontrinoCustomWS(Lista2);
                                            SwRt.WriteLine("printDuplicateReceipt-" + j5.ToString() + "@" + Risposta + "@" + ReadData);
                                            if (!string.IsNullOrEmpty(Risposta))
                                            {
                                                // A failed copy is not reported: the error is
                                                // cleared and the loop stops, so the receipt answer
                                                // below is still built.
                                                Risposta = string.Empty;
                                                break;
                                            }
                                        }
                                    }
                                }
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    if (!string.IsNullOrEmpty(NrScontrino))
                                    {
                                        Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        SwRt.WriteLine("Finale@" + Risposta);
                                    }
                                }
                                break;
                            case "RS":
                                // LeggiVerificaStornoCustomWS checks the referenced document first
                                // and sends the refund only when the register answers "1".
                                LeggiVerificaStornoCustomWS(Lista2, Lista1, cmd);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    if (!string.IsNullOrEmpty(NrScontrino))
                                    {
                                        Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        SwRt.WriteLine("Finale@" + Risposta);
                                    }
                                }
                                break;
                            case "CC":
                                // CC posts scontrino.txt and reads responseBuf. No answer text is
                                // built, so a success prints an empty line.
                                LeggiCMDCustomWS(Lista2, Lista1, cmd);
                                break;
                            case "PDF":
                                ScaricoPDFCustomWS(Lista1, Lista2);
                                break;
                            case "CPDF":
                                CancellaPDFCustomWS(Lista1, Lista2);
                                break;
                            default:
                                break;
                        }
                        break;
                    // OLIRT works by exchanging files: AttesaOlivetti copies a command file into
                    // the folder named in header field 4 and waits for the reply the register
                    // writes to the matching EE_OUT folder. For CG, RG, D, A, CMD, CC and V,
                    // header field 5 names the command file to send.
                    case "OLIRT":
                    SwRt.WriteLine("Collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            switch (cmd)
                            {
                                case "CG":
                                    // CG and RG wait up to 20 seconds for a reply and report its
                                    // error, if any.
                                    AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "RG":
                                    AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "D":
                                    // D and A pass false, so the file is copied and no reply is
                                    // awaited.
                                    AttesaOlivetti(Lista2, Lista2[5], false);
                                    break;
                                case "A":
                                    AttesaOlivetti(Lista2, Lista2[5], false);
                                    break;
                                case "R":
                                    Risposta = "Errore - Funzione di ristampa ultimo scontrino non implementata";
                                    break;
                                case "IC":
                                    Risposta = "Errore - Funzione di Forza invio chiusure sospese non implementata";
                                    break;
                                case "FC":
                                    // FC sends no query on this path and always reports "CMD : 0".
                                    Risposta = "CMD : 0";
                                    break;
                                case "AN":
                                    string pr1 = Lista1[1];
                                    string comando = string.Empty;
                                    // The annulment line is separated by semicolons: 1062, stage
                                    // 4, fixed fields, the document reference from the first
                                    // payload, and the serial when the second payload has 11
                                    // characters. The second stage sends the same line with 1 in
                                    // place of 4.
                                    comando = "1062;4;1; ;" + pr1;
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            comando += ";" + Lista1[2];
                                    // The writer is flushed and closed before AttesaOlivetti
                                    // copies the file, so the copy contains the whole line.
                                    StreamWriter sw1O = new StreamWriter("annullo.txt");
                                    sw1O.WriteLine(comando);
                                    sw1O.Flush();
                                    sw1O.Close();
                                    sw1O.Dispose();
                                    GC.SuppressFinalize(sw1O);
                                    // A false result means the reply was missing or reported KO;
                                    // the error text has already been set or logged by
                                    // AttesaOlivetti.
                                    esito = AttesaOlivetti(Lista2, "annullo.txt");
                                    if (esito)
                                    {
                                        // Reply line 4 (index 3) is read after skipping bridator first
                                        // 11 characters. The third semicolon field is the check
                                        // result: "0" and "1" allow the cancel, "2" means already
                                        // cancelled, "3" means not found. Any other value leaves
                                        // Risposta empty, which is reported as success.
                                        string Buf1 = FileOutOlivetti[3].Substring(11).Split(';')[2].Trim();                                        
                                        if (Buf1 == "0" || Buf1=="1")
                                        {
                                            comando = "1062;1;1; ;" + pr1;
                                            if (Lista1[2] != null)
                                                if (Lista1[2].Length == 11)
                                                    comando += ";" + Lista1[2];
                                            sw1O = new StreamWriter("annullo.txt");
                                            sw1O.WriteLine(comando);
                                            sw1O.Flush();
                                            sw1O.Close();
                                            sw1O.Dispose();
                                            GC.SuppressFinalize(sw1O);
                                            esito = AttesaOlivetti(Lista2, "annullo.txt");
                                            if (esito)
                                            {
                                                SwRt.WriteLine("Lettura numero scontrino");
                                                // A command file kept in the Olivetti subfolder asks
                                                // for the last document. In its reply the fourth
                                                // line carries the serial and the fifth line the
                                                // document number.
                                                esito = AttesaOlivetti(Lista2, "Olivetti\\NrScontrinoOlivetti.txt");
                                                if (esito)
                                                {
                                                    Matricola = FileOutOlivetti[3].Substring(11).Split(';')[3].Trim();
                                                    string Buf2 = FileOutOlivetti[4].Substring(11).Split(';')[4].Trim();
                                                    // The fifth field of the fifth reply line holds the
                                                    // closure in characters 0 to 3 and the receipt in
                                                    // characters 5 to 8, with one separator between
                                                    // them. Example: "0124-0042" gives NrChiusura "0124"
                                                    // and NrScontrino "0042".
                                                    NrScontrino = Buf2.Substring(5, 4);
                                                    NrChiusura = Buf2.Substring(0, 4);
                                                    // This answer does not pad the serial to 11
                                                    // characters, unlike the V and RS answers on the
                                                    // same path.
                                                    Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola;
                                                }
                                            }
                                        }
                                        else
                                        {
                                            if (Buf1 == "2")
                                            {
                                                // On this path code "2" is reported as a document
                                                // already cancelled and "3" as not found; any other
                                                // code leaves the answer empty.
                                                Risposta = "Errore - annullamento : Documento già annullato";
                                            }
                                            else if (Buf1 == "3")
                                            {
                                                Risposta = "Errore - annullamento : Documento non trovato";
                                            }
                                        }
                                    }
                                    break;
                                case "RT":
                                    // Reads serial and model first, then the closure data through
                                    // another prepared command file.
                                    LeggiMatricolaOlivetti(Lista2);
                                    esito = AttesaOlivetti(Lista2, "Olivetti\\NrChiusuraOlivetti.txt");
                                    if (esito)
                                    {
                                        string Buf1 = "RT : ";
                                        Buf1 += ModelloRT.Trim().PadRight(32);
                                        Buf1 += "-" + Matricola;
                                        // The fourth field of the fifth reply line is a day count
                                        // subtracted from today; the date is printed as ddMMyy
                                        // followed by six zeros. Example: 2 gives the date two
                                        // days before the run.
                                        DateTime Buf2 = DateTime.Now.AddDays(Convert.ToInt32(FileOutOlivetti[4].Substring(11).Split(';')[3]) * -1);
                                        Buf1 = Buf1 + "-" + Buf2.Day.ToString("00") + Buf2.Month.ToString("00") + Buf2.Year.ToString("0000").Substring(2, 2) + "000000";
                                        // The fifth field of the fourth reply line is the closure
                                        // number, printed with four digits.
                                        Buf1 = Buf1 + "-" + Convert.ToInt32(FileOutOlivetti[3].Substring(11).Split(';')[4]).ToString("0000");
                                        Risposta = Buf1;
                                        SwRt.WriteLine(Buf1);
                                    }
                                    break;
                                case "CMD":
                                    AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "CC":
                                    // CC records the outcome in esito but builds no answer, so a
                                    // success prints an empty line.
                                    esito = AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "V":
                                    // V sends the command file named in header field 5, waits for
                                    // its reply, then reads the new receipt number the same way AN
                                    // does.
                                    esito = AttesaOlivetti(Lista2, Lista2[5], true);
                                    if (esito)
                                    {
                                        esito = AttesaOlivetti(Lista2, "Olivetti\\NrScontrinoOlivetti.txt");
                                        if (esito)
                                        {
                                            Matricola = FileOutOlivetti[3].Substring(11).Split(';')[3].Trim();
                                            string Buf2 = FileOutOlivetti[4].Substring(11).Split(';')[4].Trim();
                                            NrScontrino = Buf2.Substring(5, 4);
                                            NrChiusura = Buf2.Substring(0, 4);
                                            // Eleven spaces keep the serial field's width when the
                                            // reply carried no serial.
                                            if (string.IsNullOrEmpty(Matricola))
                                                Matricola = "           ";
                                            Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        }
                                    }
                                    break;
                                case "RS":
                                    pr1 = Lista1[1];
                                    comando = string.Empty;
                                    // The refund check line starts with 1069 and stage 4, followed
                                    // by the document reference from the first payload; the serial
                                    // is added when the second payload has 11 characters.
                                    comando = "1069;4;" + pr1 + "; ;1"; 
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            comando += ";" + Lista1[2];
                                    StreamWriter sw1 = new StreamWriter("controlloannullo.txt");
                                    sw1.WriteLine(comando);
                                    sw1.Flush();
                                    sw1.Close();
                                    sw1.Dispose();
                                    GC.SuppressFinalize(sw1);
                                    esito = AttesaOlivetti(Lista2, "controlloannullo.txt");
                                    if (esito)
                                    {
                                        // The check result is the same field AN reads: the third
                                        // semicolon field of the fourth reply line.
                                        string Buf1 = FileOutOlivetti[3].Substring(11).Split(';')[2].Trim();
                                        if (Buf1 == "0" || Buf1 == "1")
                                        {
                                            // Stage 1 of the same line, written to its own file.
                                            comando = "1069;1;" + pr1 + "; ;1";
                                            if (Lista1[2] != null)
                                                if (Lista1[2].Length == 11)
                                                    comando += ";" + Lista1[2];
                                            sw1 = new StreamWriter("attivaannullo.txt");
                                            sw1.WriteLine(comando);
                                            sw1.Flush();
                                            sw1.Close();
                                            sw1.Dispose();
                                            GC.SuppressFinalize(sw1);
                                            esito = AttesaOlivetti(Lista2, "attivaannullo.txt");
                                            if (esito)
                                            {
                                                // The refund body is every payload from the third
                                                // on, one per line, sent as a third file.
                                                StreamWriter sw2 = new StreamWriter("corpostorno.txt");
                                                for (int j1 = 3; j1 < Lista1.Length; j1++)
                                                {
                                                    sw2.WriteLine(Lista1[j1]);
                                                }
                                                sw2.Flush();
                                                sw2.Close();
                                                sw2.Dispose();
                                                GC.SuppressFinalize(sw2);
                                                esito = AttesaOlivetti(Lista2, "corpostorno.txt");
                                                if (esito)
                                                {
                                                    // Waits three seconds after the body before asking
                                                    // for the last document number.
                                                    Thread.Sleep(3000);
                                                    SwRt.WriteLine("Lettura numero scontrino");
                                                    esito = AttesaOlivetti(Lista2, "Olivetti\\NrScontrinoOlivetti.txt");
                                                    if (esito)
                                                    {
                                                        Matricola = FileOutOlivetti[3].Substring(11).Split(';')[3].Trim();
                                                        string Buf2 = FileOutOlivetti[4].Substring(11).Split(';')[4].Trim();
                                                        NrScontrino = Buf2.Substring(5, 4);
                                                        NrChiusura = Buf2.Substring(0, 4);
                                                        if (string.IsNullOrEmpty(Matricola))
                                                            Matricola = "           ";
                                                        Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                                    }
                                                }
                                            }
                                        }
                                        else
                                        {
                                            if (Buf1 == "2")
                                            {
                                                Risposta = "Errore - annullamento : Documento già annullato";
                                            }
                                            else if (Buf1 == "3")
                                            {
                                                Risposta = "Errore - annullamento : Documento non trovato";
                                            }
                                        }
                                    }
                                    break;
                                default:
                                    break;
                            }
                        }
                        break;
                    // OWSRT posts XML to the register's web service. EseguiComandiOlivettiWS
                    // writes payloads 1 onward to "<name>.txt", and the same name is used for the
                    // saved reply.
                    case "OWSRT":
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            switch (cmd)
                            {
                                case "CG":
                                    // Each command gets its own file name, so the request and
                                    // reply files of different commands do not overwrite each
                                    // other.
                                    EseguiComandiOlivettiWS(Lista1, Lista2, "chiusuraolivetti");
                                    break;
                                case "RG":
                                    EseguiComandiOlivettiWS(Lista1, Lista2, "rapportoolivetti");
                                    break;
                                case "D":
                                    EseguiComandiOlivettiWS(Lista1, Lista2, "displayolivetti");
                                    break;
                                case "A":
                                    EseguiComandiOlivettiWS(Lista1, Lista2, "cassettoolivetti");
                                    break;
                                case "R":
                                    // R and IC have no implementation on this path and return
                                    // fixed error texts.
                                    Risposta = "Errore - Funzione ristampa ultimo scontrino non implementata";
                                    break;
                                case "IC":
                                    Risposta = "Errore - Funzione Forza invio chiusure sospese non implementata";
                                    break;
                                case "FC":
                                    // CtrCartaOlivettiWS returns "1" when the status is "10" or
                                    // "11", and otherwise the status as read.
                                    Risposta = "CMD : " + CtrCartaOlivettiWS(Lista2);
                                    break;
                                case "AN":
                                    // The first payload packs closure, receipt and date in
                                    // characters 0 to 3, 4 to 7 and 8 to 15. Example: "01240042"
                                    // followed by the eight date characters gives NrChiusura
                                    // "0124" and NrScontrino "0042".
                                    NrChiusura = Lista1[1].Substring(0, 4);
                                    NrScontrino = Lista1[1].Substring(4, 4);
                                    DataScontrino = Lista1[1].Substring(8, 8);
                                    // An 11-character second payload replaces the serial sent with
                                    // the check.
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            Matricola = Lista1[2];
                                    // The check uses OPTYPE 4; an outcome of "0" or "1" leads to a
                                    // second call with OPTYPE 1. The receipt number is read only
                                    // when that second call also answers "0"; any other value
                                    // leaves the answer empty.
                                    LeggiVerificaAnnulloOlivettiWS(Lista2, "4");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        if (EsitoOlivettiWS == "0" || EsitoOlivettiWS == "1")
                                        {
                                            LeggiVerificaAnnulloOlivettiWS(Lista2, "1");
                                            if (string.IsNullOrEmpty(Risposta))
                                            {
                                                if (EsitoOlivettiWS == "0")
                                                {
                                                    LeggiScontrinoOlivettiWS(Lista2);
                                                    if (string.IsNullOrEmpty(Risposta))
                                                    {
                                                        if (string.IsNullOrEmpty(Matricola))
                                                            Matricola = "           ";
                                                        Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                                    }
                                                }
                                            }
                                        }
                                        else if (EsitoOlivettiWS == "2")
                                        {
                                            Risposta = "Errore - Operazione non consentita. Documento annullato";
                                        }
                                        else if (EsitoOlivettiWS == "3")
                                        {
                                            Risposta = "Errore - Operazione non consentita. Data valida ma documento non presente";
                                        }
                                    }
                                    break;
                                case "RT":
                                    // Serial and model come first, then the closure number and
                                    // date; the line has the same layout as the RT answers of the
                                    // other paths.
                                    LeggiMatricolaOlivettiWS(Lista2);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        LeggiChiusuraOlivettiWS(Lista2);
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            string Buf1 = "RT : ";
                                            Buf1 += ModelloRT.Trim().PadRight(32);
                                            Buf1 += "-" + Matricola;
                                            // The date is printed as ddMMyy followed by "000000",
                                            // filling the 12-character slot that the other RT
                                            // lines use.
                                            Buf1 = Buf1 + "-" + DataChiusura.Day.ToString("00") + DataChiusura.Month.ToString("00") + DataChiusura.Year.ToString("0000").Substring(2, 2) + "000000";
                                            Buf1 = Buf1 + "-" + NrChiusura;
                                            Risposta = Buf1;
                                            SwRt.WriteLine(Buf1);
                                        }
                                    }
                                    break;
                                case "CMD":
                                    EseguiComandiOlivettiWS(Lista1, Lista2, "comandiolivetti");
                                    break;
                                case "CC":
                                    // CC and V send their payloads under the same file name,
                                    // "vendita".
                                    EseguiComandiOlivettiWS(Lista1, Lista2, "vendita");
                                    break;
                                case "V":
                                    EseguiComandiOlivettiWS(Lista1, Lista2, "vendita");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        LeggiScontrinoOlivettiWS(Lista2);
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            if (string.IsNullOrEmpty(Matricola))
                                                Matricola = "           ";
                                            Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        }
                                    }
                                    break;
                                case "RS":
                                    NrChiusura = Lista1[1].Substring(0, 4);
                                    NrScontrino = Lista1[1].Substring(4, 4);
                                    DataScontrino = Lista1[1].Substring(8, 8);
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            Matricola = Lista1[2];
                                    LeggiVerificaStornoOlivettiWS(Lista2);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        if (EsitoOlivettiWS == "0" || EsitoOlivettiWS == "1")
                                        {
                                            // comando1 has two fewer slots than Lista1, and the
                                            // payloads from Lista1[3] on go into slots 1 onward.
                                            // Slot 0 stays null, and EseguiComandiOlivettiWS,
                                            // which starts writing at index 1, never touches it.
                                            // Example: six entries in Lista1 give four slots, with
                                            // Lista1[3] to Lista1[5] in slots 1 to 3.
                                            string[] comando1 = new string[Lista1.Length - 2];
                                            for (int j1 = 3; j1 < Lista1.Length; j1++)
                                            {
                                                comando1[j1 - 2] = Lista1[j1];
                                            }
                                            // The refund body runs only when the check answered
                                            // "0" or "1"; after it the new document number is read
                                            // as in V.
                                            EseguiComandiOlivettiWS(comando1, Lista2, "storno");
                                            if (string.IsNullOrEmpty(Risposta))
                                            {
                                                LeggiScontrinoOlivettiWS(Lista2);
                                                if (string.IsNullOrEmpty(Risposta))
                                                {
                                                    if (string.IsNullOrEmpty(Matricola))
                                                        Matricola = "           ";
                                                    Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                                }
                                            }
                                        }
                                        else if (EsitoOlivettiWS == "2")
                                        {
                                            Risposta = "Errore - Operazione non consentita. Documento annullato";
                                        }
                                        else if (EsitoOlivettiWS == "3")
                                        {
                                            Risposta = "Errore - Operazione non consentita. Data valida ma documento non presente";
                                        }
                                    }
                                    break;
                                default:
                                    break;
                            }
                        }
                        break;
                    case "HYDRT":
                    SwRt.WriteLine("Collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        // The link type comes from header field 6 ("UDP", or TCP for anything
                        // else), and the serial comes from the library once connected.
                        CollegamentoHydRT(Lista2);
                        switch (cmd)
                        {
                            case "A":
                                // A sends only the first payload.
                                ComandiHydra(Lista1[1]);
                                break;
                            case "R":
                                Risposta = "Errore - Funzione di ristampa ultimo scontrino non implementata";
                                break;
                            case "IC":
                                Risposta = "Errore - Funzione di Forza invio chiusure sospese non implementata";
                                break;
                            case "FC":
                                // FC sends no query on this path and always reports "CMD : 0".
                                Risposta = "CMD : 0";
                                break;
                            case "AN":
                                // AN sends the first payload, then reads the receipt number and
                                // the closure.
                                ComandiHydra(Lista1[1]);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    ComandiHydra("0/");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // The "0/" reply is split on '/', and bridator seventh field is
                                        // the receipt number. In the "i/" reply the third field is
                                        // the last closure, so NrChiusura is that value plus one.
                                        string[] Buf1 = ReadData.Split('/');
                                        NrScontrino = Convert.ToInt32(Buf1[6]).ToString("0000");
                                        ComandiHydra("i/");
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            Buf1 = ReadData.Split('/');
                                            NrChiusura = (Convert.ToInt32(Buf1[2]) + 1).ToString("0000");
                                        }
                                    }
                                }
                                break;
                            case "RT":
                                string Buf2 = string.Empty;
                                // Model and firmware come from the connected library object; they
                                // are joined by " - " and padded to 32 characters.
                                string Buf3 = HYDRT.Model_Info.Trim() + " - " + HYDRT.FW_Version_Info.Trim();
                                Buf2 = "RT : " + Buf3.PadRight(32) + "-" + Matricola;
                                ComandiHydra("i/");
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    string[] Buf1 = ReadData.Split('/');
                                    // The first two fields of the "i/" reply are joined with no
                                    // separator, and the third is the closure, printed with four
                                    // digits and without the plus one the receipt paths add.
                                    Buf2 = Buf2 + "-" + Buf1[0] + Buf1[1];
                                    Buf2 = Buf2 + "-" + Convert.ToInt32(Buf1[2]).ToString("0000");
                                    Risposta = Buf2;
                                }
                                break;
                            case "CMD":
                                ComandiHydra(Lista1[1]);
                                // The whole reply becomes the answer; an empty reply leaves
                                // Risposta as the command left it.
                                if (!string.IsNullOrEmpty(ReadData))
                                    Risposta = "CMD : " + ReadData;
                                break;
                            case "CC":
                                // CC sends every payload in order and stops at the first error; D
                                // below does the same.
                                for (int i = 1; i < Lista1.Length; i++)
                                {
                                    ComandiHydra(Lista1[i]);
                                    if (!string.IsNullOrEmpty(Risposta))
                                    {
                                        break;
                                    }
                                }
                                break;
                            case "V":
                            case "RS":
                                int i1 = 1;
                                if (cmd == "RS")
                                {
                                    i1 = 2;
                                    // RS sends the first payload on its own before the rest, so a
                                    // failure there skips the body.
                                    ComandiHydra(Lista1[1]);
                                }
                                if (string.IsNullOrEmpty(Risposta))
                                    for (int i = i1; i < Lista1.Length; i++)
                                    {
                                        ComandiHydra(Lista1[i]);
                                        if (!string.IsNullOrEmpty(Risposta))
                                        {
                                            break;
                                        }
                                    }
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    // The receipt number and the closure are read the same way as
                                    // in AN.
                                    ComandiHydra("0/");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        string[] Buf1 = ReadData.Split('/');
                                        NrScontrino = Convert.ToInt32(Buf1[6]).ToString("0000");
                                        ComandiHydra("i/");
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            Buf1 = ReadData.Split('/');
                                            NrChiusura = (Convert.ToInt32(Buf1[2]) + 1).ToString("0000");
                                        }
                                    }
                                }
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    // Same copy rule as the other paths: the count in header field
                                    // 7 minus one reprints, with 1 raised to 2 when swPdf is "S".
                                    int swcopia = Convert.ToInt32(Lista2[7]);
                                    if (swcopia == 1)
                                        if (swPdf == "S")
                                            swcopia = 2;
                                    if (swcopia > 1)
                                    {
                                        for (int j5 = 1; j5 < swcopia; j5++)
                                        {
                                            // Each extra copy reprints the receipt just issued, by
                                            // passing bridator number as both the start and the end of
                                            // the range.
                                            ComandiHydra("@/1/1//" + NrScontrino.Trim() + "/" + NrScontrino.Trim() + "///1/");
                                            if (!string.IsNullOrEmpty(Risposta))
                                            {
                                                break;
                                            }
                                        }
                                    }
                                }
                                break;
                            case "CG":
                                ComandiHydra(Lista1[1]);
                                break;
                            case "RG":
                                ComandiHydra(Lista1[1]);
                                break;
                            case "D":
                                for (int i = 1; i < Lista1.Length; i++)
                                {
                                    ComandiHydra(Lista1[i]);
                                    if (!string.IsNullOrEmpty(Risposta))
                                    {
                                        break;
                                    }
                                }
                                break;
                            case "PDF":
                                ScaricoPDFHydra(Lista1, Lista2);
                                break;
                            default:
                                break;
                        }
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            // With true, a failed close is written into Risposta. With false,
                            // after an error, it is only logged, so the first error stays the
                            // answer.
                            ChiudiHydRT(Lista2, true);
                            if (!string.IsNullOrEmpty(NrScontrino))
                            {
                                if (string.IsNullOrEmpty(Matricola))
                                    Matricola = "           ";
                                Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                SwRt.WriteLine("Finale@" + Risposta);
                            }
                        }
                        else
                            ChiudiHydRT(Lista2, false);
                        SwRt.WriteLine("Fine comando " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        break;
                    case "HWSRT":
                            // When the header gave no serial, it is read with command "a" before
                            // any other request.
                            if (string.IsNullOrEmpty(Matricola))
                                LeggiMatricolaHydraWS(Lista2);
                        SwRt.WriteLine("Collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        switch (cmd)
                        {
                            case "CG":
                                // HydraWSEsegui sends the payloads from the first index to the
                                // last, both included; here only the first payload is sent. The
                                // answer is "CMD : " + the last reply.
                                string cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + cmdHydraWS;
                                break;
                            case "RG":
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + cmdHydraWS;
                                break;
                            case "D":
                                // D and CMD send every payload from index 1 to the end.
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, Lista1.Length - 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + cmdHydraWS;
                                break;
                            case "A":
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + cmdHydraWS;
                                break;
                            // R and IC send nothing, so the answer stays empty.
                            case "R":
                                break;
                            case "IC":
                                break;
                            case "FC":
                                Risposta = "CMD : 0";
                                break;
                            case "AN":
                                // AN sends the first payload, then reads the last document's
                                // closure and receipt.
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    LeggiScontrinoHydraWS(Lista2);
                                break;
                            case "RT":
                                HydraWSRT(Lista2);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    string Buf2 = string.Empty;
                                    // Model and firmware joined by " - " and padded to 32, the
                                    // serial padded to 11, then the closure date and number filled
                                    // by HydraWSRT.
                                    string Buf3 = ModelloRT + " - " + VersioneFWRT.Trim();
                                    Buf2 = "RT : " + Buf3.PadRight(32) + "-" + Matricola.PadRight(11);
                                    Buf2 = Buf2 + "-" + DataChiusuraRT;
                                    Buf2 = Buf2 + "-" + NrChiusura;
                                    Risposta = Buf2;
                                }
                                break;
                            case "CMD":
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, Lista1.Length - 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + cmdHydraWS;
                                break;
                            case "CC":
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, Lista1.Length - 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    LeggiScontrinoHydraWS(Lista2);
                                break;
                            case "V":
                            case "RS":
                                int i1 = 1;
                                cmdHydraWS = string.Empty;
                                // A one-element array, so the reprint can go through HydraWSEsegui
                                // with first and last index 0.
                                string[] comando1=new string[1];
                                if (cmd == "RS")
                                {
                                    i1 = 2;
                                    // RS sends the first payload alone, so the body then starts at
                                    // index 2.
                                    cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                }
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    // The body runs from i1 to the last payload, and HydraWSEsegui
                                    // stops at the first reply that is not "00".
                                    cmdHydraWS = HydraWSEsegui(Lista2, Lista1, i1, Lista1.Length - 1);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        LeggiScontrinoHydraWS(Lista2);
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            int swcopia = Convert.ToInt32(Lista2[7]);
                                            if (swcopia == 1)
                                                if (swPdf == "S")
                                                    swcopia = 2;
                                            if (swcopia > 1)
                                            {
                                                // The reprint names the receipt as both ends of the
                                                // range, and HydraWSEsegui escapes its slashes.
                                                // Example: receipt "0042" gives
                                                // "@/1/1//0042/0042///1/", sent with each '/' as
                                                // %2F.
                                                comando1[0] = "@" + "/1" + "/1" + "//" + NrScontrino.Trim() + "/" + NrScontrino.Trim() + "///1/";
                                                for (int j5 = 1; j5 < swcopia; j5++)
                                                {
                                                    cmdHydraWS = HydraWSEsegui(Lista2, comando1, 0, 0);
                                                    if (!string.IsNullOrEmpty(Risposta))
                                                    {
                                                        break;
                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                                break;
                            case "PDF":
                                ScaricoPDFHydraWS(Lista1, Lista2);
                                break;
                            default:
                                break;
                        }
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            if (!string.IsNullOrEmpty(NrScontrino))
                            {
                                if (string.IsNullOrEmpty(Matricola))
                                    Matricola = "           ";
                                Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                SwRt.WriteLine("Finale@" + Risposta);
                            }
                        }
                        SwRt.WriteLine("Fine comando " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        break;
                    case "EPSRT":
                        // EPSRT posts SOAP-wrapped requests to the register's CGI. Most commands
                        // post scontrino.txt as it stands in the working folder, and a failure
                        // reported by the register ends the run inside ModelEpson.
                        switch (cmd)
                        {
                            case "CG":
                                // The second argument picks the reply shape: CG and RG use the
                                // "CG" envelope, and D and A the generic "IO" one.
                                EseguiComandiEpson(Lista2, "CG");
                                break;
                            case "RG":
                                EseguiComandiEpson(Lista2, "CG");
                                break;
                            case "D":
                                EseguiComandiEpson(Lista2, "IO");
                                break;
                            case "A":
                                EseguiComandiEpson(Lista2, "IO");
                                break;
                            case "R":
                                Risposta = "Errore - Funzione di ristampa ultimo scontrino non implementata";
                                break;
                            case "IC":
                                Risposta = "Errore - Funzione di Forza invio chiusure sospese non implementata";
                                break;
                            case "FC":
                                // CtrCartaEpson returns "1" or "0" from the status data of
                                // directIO 1074.
                                Risposta = "CMD : " + CtrCartaEpson(Lista2);
                                break;
                            case "AN":
                                if (string.IsNullOrEmpty(Matricola))
                                    LeggiMatricolaEpson(Lista2);
                                // AN sends scontrino.txt, then reads the receipt and closure
                                // counters again.
                                EseguiComandiEpson(Lista2, "IO");
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    NrScontrino = UltScontrinoEpson(Lista2);
                                    if (!string.IsNullOrEmpty(NrScontrino))
                                    {
                                        // The answer uses the receipt counter minus one and the
                                        // closure counter plus one, with the serial unpadded.
                                        // Example: counters "0043" and "0123" give "Scontrino n. :
                                        // 0042-0124-" + serial.
                                        Risposta = "Scontrino n. : " + (Convert.ToInt32(NrScontrino) - 1).ToString("0000") + "-";
                                        NrChiusura = UltChiusuraEpson(Lista2);
                                        if (!string.IsNullOrEmpty(NrChiusura))
                                            Risposta += (Convert.ToInt32(NrChiusura) + 1).ToString("0000") + "-" + Matricola;
                                        SwRt.WriteLine("Finale@" + Risposta);
                                    }
                                }
                                break;
                            case "RT":
                                // RT always reads the serial and model from the register, even
                                // when the header gave a serial.
                                LeggiMatricolaEpson(Lista2);
                                string buf1 = string.Empty;
                                // The model is padded to 32 characters by hand, the date slot is
                                // twelve spaces, and the closure is the four characters from
                                // UltChiusuraEpson as read.
                                buf1 = "RT : " + ModelloRT.Trim() + new string(' ', 32 - ModelloRT.Length) + "-" + Matricola;
                                buf1 = buf1 + "-" + new string(' ', 12);
                                buf1 = buf1 + "-" + UltChiusuraEpson(Lista2);
                                Risposta = buf1;
                                break;
                            case "CMD":
                                // CMD decides what to parse from the request itself: scontrino.txt
                                // is lower-cased and searched for the command name. Direct I/O and
                                // print-content requests use the IO envelope; a status query uses
                                // its own envelope and builds the answer from three addInfo
                                // fields. Any other content sends nothing.
                                string str1 = System.IO.File.ReadAllText("scontrino.txt").ToLower();
                                if (str1.ToLower().Contains("directio") || str1.ToLower().Contains("printcontentbydate") || str1.ToLower().Contains("printcontentbynumbers")) EseguiComandiEpson(Lista2, "IO");
                                else if (str1.ToLower().Contains("queryprinterstatus"))
                                {
                                    EseguiComandiEpson(Lista2, "queryPrinterStatus");
                                    Risposta = "CMD : " + CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtFileToSend + CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtOldFileToSend + CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtFileRejected;
                                }
                                break;
                            case "CC":
                                // CC posts scontrino.txt and parses the reply as a void, filling
                                // the receipt and closure numbers without building an answer.
                                VoidEpson(Lista2);
                                break;
                            case "V":
                            case "RS":
                                if (string.IsNullOrEmpty(Matricola))
                                    LeggiMatricolaEpson(Lista2);
                                // VoidEpson posts the request and reads fiscalReceiptNumber and
                                // zRepNumber; the answer is built only when a receipt number came
                                // back.
                                VoidEpson(Lista2);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    if (!string.IsNullOrEmpty(NrScontrino))
                                    {
                                        if (string.IsNullOrEmpty(Matricola))
                                            Matricola = "           ";
                                        Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        SwRt.WriteLine("Finale@" + Risposta);
                                        // Header field 7 is the copy count, and each extra copy is
                                        // printed with printDuplicateReceipt.
                                        int swcopia = Convert.ToInt32(Lista2[7]);
                                        if (swcopia > 1)
                                        {
                                            for (int j5 = 1; j5 < swcopia; j5++)
                                            {
                                                RistampaScontrinoEpson(Lista2);
                                                SwRt.WriteLine("printDuplicateReceipt-" + j5.ToString() + "@" + Risposta + "@" + ReadData);
                                                if (!string.IsNullOrEmpty(Risposta))
                                                {
                                                    break;
                                                }
                                            }
                                        }
                                    }
                                }
                                break;
                            default:
                                break;
                        }
                        break;
                    case "DITRT":
                        // Risposta is cleared and a WEC session is opened with "init". The
                        // commands run only if the session opened, and DitronClose at the end runs
                        // in every case without changing the answer.
                        Risposta = string.Empty;
                        DitronCollegamento(Lista2);
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            switch (cmd)
                            {
                                case "CG":
                                    // CG, RG, CC, V, RS and AN send a CLEAR first; A, IC and CMD
                                    // send the payloads as they are. D, R and FC send nothing.
                                    DitronEseguiComandi(Lista2, Lista1, 1, true);
                                    break;
                                case "RG":
                                    DitronEseguiComandi(Lista2, Lista1, 1, true);
                                    break;
                                case "D":
                                    break;
                                case "A":
                                    DitronEseguiComandi(Lista2, Lista1, 1, false);
                                    break;
                                case "R":
                                    break;
                                case "IC":
                                    DitronEseguiComandi(Lista2, Lista1, 1, false);
                                    break;
                                case "FC":
                                    break;
                                case "RT":
                                    stepcomando = "clear";
                                    // The RT sequence sends CLEAR and CHIAVE REG, then reads
                                    // serial, model and last closure through INFO lines.
                                    // stepcomando names the current step in case an exception
                                    // interrupts the sequence.
                                    DitronWSEsegui(Lista2, "POST", "cmd", "cmd=CLEAR");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        stepcomando = "chiave reg";
                                        DitronWSEsegui(Lista2, "POST", "cmd", "cmd=CHIAVE+REG");
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            stepcomando = "matricola";
                                            DitronMatricola(Lista2);
                                            if (string.IsNullOrEmpty(Risposta))
                                            {
                                                stepcomando = "modello";
                                                DitronModello(Lista2);
                                                if (string.IsNullOrEmpty(Risposta))
                                                {
                                                    stepcomando = "ultima chiusura";
                                                    DitronUltimaChiusura(Lista2);
                                                    if (string.IsNullOrEmpty(Risposta))
                                                    {
                                                        stepcomando = "formazione";
                                                        string Buf1 = string.Empty;
                                                        Buf1 = "RT : " + ModelloRT.PadRight(32) + "-" + Matricola.PadRight(11);
                                                        // ReadData holds the closure date left by
                                                        // DitronUltimaChiusura, padded to the 12-character
                                                        // slot.
                                                        Buf1 = Buf1 + "-" + ReadData.PadRight(12);
                                                        Buf1 = Buf1 + "-" + NrChiusura;
                                                        Risposta = Buf1;
                                                    }
                                                }
                                            }
                                        }
                                    }
                                    break;
                                case "CMD":
                                    DitronEseguiComandi(Lista2, Lista1, 1, false);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // When a payload names a file between URL-encoded quotes,
                                        // that file is downloaded afterwards. Example:
                                        // "...file=%27abc.txt%27" puts Inizio on the 'f', skips
                                        // the eight characters of "file=%27", finds the closing
                                        // "%27", and Sign becomes "abc.txt", fetched with GET
                                        // "dwn/abc.txt".
                                        if (Lista1[1].Contains("file=%27"))
                                        {
                                            int Inizio = Lista1[1].IndexOf("file=%27");
                                            int Fine = Lista1[1].IndexOf("%27", Inizio + 8);
                                            string Sign = Lista1[1].Substring(Inizio + 8, Fine - Inizio - 8);
                                            DitronWSEsegui(Lista2, "GET", "dwn/" + Sign, "");
                                        }
                                        if (Lista1[1].ToUpper().Contains("INFO "))
                                        {
                                            SwRt.WriteLine(DitronStatus.msg);
                                            // For an INFO line the status message must be numeric;
                                            // it becomes the four-digit answer, and text that is
                                            // not a number throws and ends in Main's catch.
                                            Risposta = "CMD : " + Convert.ToInt32(DitronStatus.msg).ToString("0000");
                                        }
                                    }
                                    break;
                                case "CC":
                                    DitronEseguiComandi(Lista2, Lista1, 1, true);
                                    break;
                                case "V":
                                case "RS":
                                case "AN":
                                    DitronEseguiComandi(Lista2, Lista1, 1, true);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // The session is closed and reopened before the serial and
                                        // the last receipt are read. The answer uses the closure
                                        // still open, as on the other paths.
                                        DitronClose(Lista2);
                                        DitronCollegamento(Lista2);
                                        DitronMatricola(Lista2);
                                        DitronUltimoScontrino(Lista2);
                                        Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        int swcopia = Convert.ToInt32(Lista2[7]);
                                        if (swcopia > 1)
                                        {
                                            for (int j5 = 1; j5 < swcopia; j5++)
                                            {
                                                // Sends the same fixed command line once per extra
                                                // copy; with header field 7 at 1 or less, none is
                                                // sent.
                                                DitronWSEsegui(Lista2, "POST", "cmd", "cmd=inp+term%3D183");
                                            }
                                        }
                                    }
                                    break;
                                default:
                                    break;
                            }
                        }
                        // Runs after both success and error; DitronClose keeps the answer and only
                        // logs a failed close.
                        DitronClose(Lista2);
                        break;
                    default:
                        break;
                }
            }
            catch (Exception ex1)
            {
                // Any exception in a branch ends here: its message, and the step label if one was
                // set, become the answer.
                Risposta = "Errore - generico :  - " + ex1.Message;
                if (!string.IsNullOrEmpty(stepcomando))
                    Risposta += " - " + stepcomando;
            }
            finally
            {
            // ChiusuraRT prints Risposta and ends the process with exit code 0, whether or not an
            // error was set.
            SwRt.WriteLine("prima fine");
            ChiusuraRT();
            }
        }

        /// <summary>
        /// Writes the answer to rt.txt, logrt.txt and standard output, in that order, and exits
        /// with code 0 in every case, so the result is carried only by the printed line. It is
        /// called from Main's finally, from MyExceptionHandler and from the web-service helpers
        /// that give up in the middle of a run.
        /// </summary>
        static void ChiusuraRT()
        {
            SwRt.WriteLine("Risposta : " + Risposta);
            SwRt.WriteLine("Fine collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));

            SwLogRt.WriteLine("Risposta : " + Risposta);
            SwLogRt.WriteLine("Fine collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));

            Console.WriteLine(Risposta);
            // Both writers are closed after the last write, and the run ends here: the error
            // paths that call this before Main's finally do not go on with closed writers.
            SwRt.Close();
            SwLogRt.Close();
            Environment.Exit(0);
        }

        /// <summary>
        /// Handles exceptions that escape Main's try block, such as a header with too few fields.
        /// It builds the answer from the exception message, the source line of the first stack
        /// frame that has file information, and the step label, then hands over to ChiusuraRT.
        /// </summary>
        static void MyExceptionHandler(object sender, UnhandledExceptionEventArgs e)
        {
            Exception ae = e.ExceptionObject as Exception;
            var st = new StackTrace(ae, true);
            var frames = st.GetFrames();
            string errorLineNumber = string.Empty;
            StackFrame lastStackFrame = null;
            // Frames are listed from the throwing method outward, so this picks the innermost
            // frame with a file name. That needs debug symbols; without them the message carries
            // no line number.
            foreach (var frame in frames)
            {
                if (frame.GetFileName() != null && frame.GetMethod() != null)
                {
                    lastStackFrame = frame;
                    break;
                }
            }

            if (lastStackFrame != null && lastStackFrame.GetFileName() != null)
                Risposta = "Errore - " + ae.Message + " occorso alla linea " + lastStackFrame.GetFileLineNumber();
            else
                Risposta = "Errore - " + ae.Message;

            // Here the step label follows " + ", where Main's catch uses " - ".
            if (!string.IsNullOrEmpty(stepcomando))
                Risposta = Risposta + " + " + stepcomando;

            // Writes the message, closes both logs and ends the run.
            ChiusuraRT();
        }

        private static void ImpostaErrore(string messaggio, Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom)
        {
            // The enum value is cast to bridator number so the same Italian table serves the DLL codes
            // and the two-digit ERR codes from the COM path.
            string ds = ImpostaDescrizioneErroreCustom((int)errorecustom.PrinterError);
            // Example: a PrinterError whose numeric value is 16 gives "message - <enum name> -
            // Fine carta".
            Risposta = messaggio + " - " + errorecustom.PrinterError.ToString() + " - " + ds;
        }

        /// <summary>
        /// Maps a register error number to its Italian text. It serves the library's PrinterError
        /// values, the two-digit ERR codes of the COM replies and the status codes of the CWSRT web
        /// service. Numbers listed with "" and numbers not listed both return an empty string, and
        /// callers still print the number beside it.
        /// </summary>
        private static string ImpostaDescrizioneErroreCustom(int nrerrore)
        {
            string ds = string.Empty;
            switch (nrerrore)
            {
                case 1:
                    ds = "Non presente";
                    break;
                case 2:
                    ds = "Errore lettura MF";
                    break;
                case 3:
                    ds = "Valore non valido";
                    break;
                case 4:
                    ds = "Di codice interno";
                    break;
                case 5:
                    ds = "Operazione non possibile";
                    break;
                case 6:
                    ds = "Errore scrittura logotipo MF";
                    break;
                case 7:
                    ds = "In scritta totale";
                    break;
                case 8:
                    ds = "Già fatto";
                    break;
                case 9:
                    ds = "Totale scontrino eccessivo";
                    break;
                case 10:
                    ds = "Totale giornaliero eccessivo";
                    break;
                case 11:
                    ds = "Errore in importo";
                    break;
                case 12:
                    ds = "Data antecedente a MF";
                    break;
                case 13:
                    ds = "Data/ora non valida";
                    break;
                case 14:
                    ds = "Data diversa";
                    break;
                case 15:
                    ds = "Errore fatale CB/MF";
                    break;
                case 16:
                    ds = "Fine carta";
                    break;
                case 17:
                    ds = "Split printer";
                    break;
                case 18:
                    ds = "Ragione sociale mancante";
                    break;
                case 19:
                    ds = "Chiusura MF non possibile";
                    break;
                case 20:
                    ds = "";
                    break;
                case 21:
                    ds = "Documento in corso";
                    break;
                case 22:
                    ds = "Date diverse";
                    break;
                case 23:
                    ds = "Totale negativo";
                    break;
                case 24:
                    ds = "In lunghezza comando";
                    break;
                case 25:
                    ds = "Pagamento incompleto";
                    break;
                case 26:
                    ds = "Procedura interrotta dall'utente";
                    break;
                case 27:
                    ds = "DB Engine cod.";
                    break;
                case 28:
                    ds = "Iva non programmata";
                    break;
                case 29:
                    ds = "IVA negativa";
                    break;
                case 30:
                    ds = "DGFE esaurito";
                    break;
                case 31:
                    ds = "DGFE quasi esaurito";
                    break;
                case 32:
                    ds = "Inizializzazione DGFE non possibile";
                    break;
                case 33:
                    ds = "DGFE non presente";
                    break;
                case 34:
                    ds = "Dati DGFE errati";
                    break;
                case 35:
                    ds = "MF e' stata scollegata";
                    break;
                case 36:
                    ds = "Nessun dato trovato su DGFE";
                    break;
                case 37:
                    ds = "Coperchio aperto";
                    break;
                case 38:
                    ds = "DGFE non identificato";
                    break;
                case 39:
                    ds = "SD/MMC con password";
                    break;
                case 40:
                    ds = "Dato DGFE non presente";
                    break;
                case 41:
                    ds = "DGFE errato";
                    break;
                case 42:
                    ds = "Dati DGFE non salvati";
                    break;
                case 43:
                    ds = "DGFE clonato";
                    break;
                case 44:
                    ds = "Upgrade richiesto";
                    break;
                case 45:
                    ds = "";
                    break;
                case 46:
                    ds = "";
                    break;
                case 47:
                    ds = "Non fiscalizzato";
                    break;
                case 48:
                    ds = "Control box occupata";
                    break;
                case 49:
                    ds = "Control box serial number errato";
                    break;
                case 50:
                    ds = "MF non presente";
                    break;
                case 51:
                    ds = "MF piena";
                    break;
                case 52:
                    ds = "Jumper hwinit inserito";
                    break;
                case 53:
                    ds = "Dispositivo  già serializzato";
                    break;
                case 54:
                    ds = "Chiusura fiscale necessaria";
                    break;
                case 55:
                    ds = "Modo training attivo";
                    break;
                case 56:
                    ds = "Display non presente";
                    break;
                case 57:
                    ds = "Data/Ora non impostati";
                    break;
                case 58:
                    ds = "";
                    break;
                case 59:
                    ds = "Dispositivo non fiscalizzato";
                    break;
                case 60:
                    ds = "Dispositivo non serializzato";
                    break;
                case 61:
                    ds = "24H dall'ultima chiusura";
                    break;
                case 62:
                    ds = "Ricezione dati in corso";
                    break;
                case 63:
                    ds = "Transazione fallita";
                    break;
                case 64:
                    ds = "Coperchio aperto";
                    break;
                case 65:
                    ds = "Errore alimentazione testina";
                    break;
                case 66:
                    ds = "Errore temperatura testina";
                    break;
                case 67:
                    ds = "Errore taglierina";
                    break;
                case 68:
                    ds = "Testina scollegata";
                    break;
                case 69:
                    ds = "Lunghezza DGFE errata";
                    break;
                case 70:
                    ds = "24H superate";
                    break;
                case 71:
                    ds = "2 Z report non permesso";
                    break;
                case 72:
                    ds = "HWINIT richiesto";
                    break;
                case 73:
                    ds = "Assistenza tecnica";
                    break;
                case 74:
                    ds = "RX Timeout";
                    break;
                case 75:
                    ds = "EJ fiscale";
                    break;
                case 76:
                    ds = "EJ non fiscale";
                    break;
                case 77:
                    ds = "Memoria fiscale chiusa";
                    break;
                case 78:
                    ds = "Licenza FW invalida";
                    break;
                case 79:
                    ds = "";
                    break;
                case 80:
                    ds = "";
                    break;
                case 81:
                    ds = "Non serializzato";
                    break;
                case 82:
                    ds = "Non attivato";
                    break;
                case 83:
                    ds = "Dispositivo non censito";
                    break;
                case 84:
                    ds = "Certificato scaduto";
                    break;
                case 85:
                    ds = "Eseguire chiusura dopo HVVINIT";
                    break;
                case 86:
                    ds = "Nessun file trovato";
                    break;
                case 87:
                    ds = "File aperto";
                    break;
                case 88:
                    ds = "Nessun file aperto";
                    break;
                case 89:
                    ds = "Errore generico";
                    break;
                case 90:
                    ds = "Fine del file";
                    break;
                case 91:
                    ds = "Disco pieno";
                    break;
                case 92:
                    ds = "Parametro non valido";
                    break;
                case 93:
                    ds = "Sola scrittura";
                    break;
                case 94:
                    ds = "Sola lettura";
                    break;
                case 95:
                    ds = "Errore lettura";
                    break;
                case 96:
                    ds = "Errore scrittura";
                    break;
                case 97:
                    ds = "Attendere prego";
                    break;
                case 98:
                    ds = "Occupato";
                    break;
                case 99:
                    ds = "ECR";
                    break;
                case 100:
                    ds = "Errore sconosciuto";
                    break;
                case 101:
                    ds = "Memoria esaurita";
                    break;
                case 102:
                    ds = "Superato importo massimo";
                    break;
                case 103:
                    ds = "Riga-colonna non associato";
                    break;
                case 104:
                    ds = "Tastiera non selezionata";
                    break;
                case 105:
                    ds = "Comunicazione errata";
                    break;
                case 106:
                    ds = "BAtteria scarica";
                    break;
                case 107:
                    ds = "Upgrade fallito";
                    break;
                case 108:
                    ds = "Importo minimo non raggiunto";
                    break;
                case 109:
                    ds = "Contatori non azzerati";
                    break;
                case 110:
                    ds = "Control box non configurata";
                    break;
                case 111:
                    ds = "Memoria dram piena";
                    break;
                case 112:
                    ds = "Utente non riconosciuto";
                    break;
                case 113:
                    ds = "Password FTP errata";
                    break;
                case 114:
                    ds = "File non disponibile";
                    break;
                case 115:
                    ds = "Errore sintassi XML";
                    break;
                case 116:
                    ds = "";
                    break;
                case 117:
                    ds = "Funzione non ammessa";
                    break;
                case 118:
                    ds = "Impostazione errata";
                    break;
                case 119:
                    ds = "";
                    break;
                case 120:
                    ds = "";
                    break;
                case 121:
                    ds = "Modificatore errato";
                    break;
                case 122:
                    ds = "Valore non ammesso";
                    break;
                case 123:
                    ds = "Password errata";
                    break;
                case 124:
                    ds = "Aliquota IVA errata";
                    break;
                case 125:
                    ds = "Comando OBEX errato";
                    break;
                case 126:
                    ds = "Dimensione file non valida";
                    break;
                case 127:
                    ds = "Comando AT errato";
                    break;
                case 128:
                    ds = "Errore comunicazione modem";
                    break;
                case 129:
                    ds = "Checksum protocollo errato";
                    break;
                case 130:
                    ds = "Comando protocollo errato";
                    break;
                case 131:
                    ds = "Parametro protocollo errato";
                    break;
                case 132:
                    ds = "Fattura differita richiesta";
                    break;
                case 133:
                    ds = "Fattura ticket richiesta";
                    break;
                case 134:
                    ds = "Chiudere documento";
                    break;
                case 135:
                    ds = "Riscuotere credito";
                    break;
                case 136:
                    ds = "Contante insufficiente";
                    break;
                case 137:
                    ds = "Pagamento non valido";
                    break;
                case 138:
                    ds = "Quantità non specificata";
                    break;
                case 139:
                    ds = "Descrizione mancante";
                    break;
                case 140:
                    ds = "Operatore già inserito";
                    break;
                case 141:
                    ds = "Importo pagamento eccessivo";
                    break;
                case 142:
                    ds = "Resto eccessivo";
                    break;
                case 143:
                    ds = "Credito cliente eccessivo";
                    break;
                case 144:
                    ds = "Pagamento inesistente";
                    break;
                case 145:
                    ds = "Pagamento già presente";
                    break;
                case 146:
                    ds = "Modificatore inesistente";
                    break;
                case 147:
                    ds = "Modificatore già presente";
                    break;
                case 148:
                    ds = "Reparto inesistente";
                    break;
                case 149:
                    ds = "Reparto già presente";
                    break;
                case 150:
                    ds = "PLU inesistente";
                    break;
                case 151:
                    ds = "PLU già presente";
                    break;
                case 152:
                    ds = "Operatore inesistente";
                    break;
                case 153:
                    ds = "Operatore già presente";
                    break;
                case 154:
                    ds = "Cliente inesistente";
                    break;
                case 155:
                    ds = "Cliente già presente";
                    break;
                case 156:
                    ds = "No convenzioni";
                    break;
                case 157:
                    ds = "Convenzione inesistente";
                    break;
                case 158:
                    ds = "Convenzione già esistente";
                    break;
                case 159:
                    ds = "Società inesistente";
                    break;
                case 160:
                    ds = "Società già esistente";
                    break;
                case 161:
                    ds = "Preconto non disponibile";
                    break;
                case 162:
                    ds = "";
                    break;
                case 163:
                    ds = "";
                    break;
                case 164:
                    ds = "Tavolo pieno";
                    break;
                case 165:
                    ds = "Tavolo vuoto";
                    break;
                case 166:
                    ds = "Chiudere tavolo";
                    break;
                case 167:
                    ds = "";
                    break;
                case 168:
                    ds = "";
                    break;
                case 169:
                    ds = "";
                    break;
                case 170:
                    ds = "Errore di connessione";
                    break;
                case 171:
                    ds = "Errore server FTP";
                    break;
                case 172:
                    ds = "Errore di scrittura file";
                    break;
                case 173:
                    ds = "Errore sim card";
                    break;
                case 174:
                    ds = "Errore Ftp chdir. Controllare  ID";
                    break;
                case 175:
                    ds = "Dimensione errata file XML";
                    break;
                case 176:
                    ds = "Inserire PIN";
                    break;
                case 177:
                    ds = "Dimensione errata JAD";
                    break;
                case 178:
                    ds = "Errore operatore selezionato";
                    break;
                case 179:
                    ds = "Connessione FTP già aperta";
                    break;
                case 180:
                    ds = "Evento non valido";
                    break;
                case 181:
                    ds = "Massima capacità raggiunta";
                    break;
                case 182:
                    ds = "Err. FTP trasferimento file";
                    break;
                case 183:
                    ds = "Err. modem occupato";
                    break;
                case 184:
                    ds = "Errore codice ACK";
                    break;
                case 185:
                    ds = "Errore invio Z Report";
                    break;
                case 186:
                    ds = "EFD numero serie non impostato";
                    break;
                case 187:
                    ds = "FTP connessione non aperta";
                    break;
                case 188:
                    ds = "Errore cancellazione FTP file";
                    break;
                case 189:
                    ds = "Ckiente obbligatorio";
                    break;
                case 190:
                    ds = "Importo prelievo troppo alto";
                    break;
                case 191:
                    ds = "Funzione non attivata";
                    break;
                case 192:
                    ds = "Memoria esaurita. fare azzeramento finanziario";
                    break;
                case 193:
                    ds = "Errore salvataggio Z report";
                    break;
                case 194:
                    ds = "Mancata conferma";
                    break;
                case 195:
                    ds = "Errore FTP I/O";
                    break;
                case 196:
                    ds = "Comandi esteso errato";
                    break;
                case 197:
                    ds = "Manca codice cliente";
                    break;
                case 198:
                    ds = "Inserire VRN";
                    break;
                case 199:
                    ds = "Inserire TAX Office";
                    break;
                case 200:
                    ds = "Inserire REG DATE";
                    break;
                case 201:
                    ds = "Codice cliente non valido";
                    break;
                case 202:
                    ds = "Serial number errato";
                    break;
                case 203:
                    ds = "Licenza già attiva";
                    break;
                case 204:
                    ds = "Licenza non acquistata";
                    break;
                case 205:
                    ds = "Errore di registrazione";
                    break;
                case 206:
                    ds = "Batteria esaurita";
                    break;
                case 207:
                    ds = "Inserire TIN";
                    break;
                case 208:
                    ds = "File ACK non ricevuto";
                    break;
                case 209:
                    ds = "Risposta server HTTP errata";
                    break;
                case 210:
                    ds = "Errore crittofrafia";
                    break;
                case 211:
                    ds = "Errore download MMC";
                    break;
                case 212:
                    ds = "Errore durante inizializzazione fiscale";
                    break;
                case 213:
                    ds = "Dispositivo occupato in operazioni telematiche";
                    break;
                case 214:
                    ds = "Attesa periodo di inattività";
                    break;
                case 215:
                    ds = "Codice IVA non corretto";
                    break;
                case 216:
                    ds = "Tamper open";
                    break;
                case 217:
                    ds = "Occupato durante esportazione XML";
                    break;
                case 218:
                    ds = "Esportazione file lotteria in corso";
                    break;
                case 219:
                    ds = "Protocollo errato";
                    break;
                case 220:
                    ds = "Modo FPU errato";
                    break;
                case 221:
                    ds = "Ricerca lotteria in corso";
                    break;
                case 222:
                    ds = "Stato ECR errato";
                    break;
                case 223:
                    ds = "Impossibilitato ad accedere a memoria";
                    break;
                case 224:
                    ds = "";
                    break;
                case 225:
                    ds = "";
                    break;
                case 226:
                    ds = "";
                    break;
                case 227:
                    ds = "";
                    break;
                case 228:
                    ds = "";
                    break;
                case 229:
                    ds = "Errore di sistema";
                    break;
                case 230:
                    ds = "";
                    break;
                case 231:
                    ds = "";
                    break;
                case 232:
                    ds = "Bilancia non presente";
                    break;
                case 233:
                    ds = "Il peso è zero";
                    break;
                case 234:
                    ds = "";
                    break;
                case 235:
                    ds = "Errore servizio ethernet";
                    break;
                case 236:
                    ds = "Migrazione non autorizzata";
                    break;
                case 237:
                    ds = "Errore migrazione";
                    break;
                case 238:
                    ds = "";
                    break;
                case 239:
                    ds = "";
                    break;
                case 240:
                    ds = "";
                    break;
                case 241:
                    ds = "";
                    break;
                case 242:
                    ds = "";
                    break;
                case 243:
                    ds = "";
                    break;
                case 244:
                    ds = "Certificato mancante";
                    break;
                case 245:
                    ds = "XML non valido";
                    break;
                case 246:
                    ds = "";
                    break;
                case 247:
                    ds = "";
                    break;
                case 248:
                    ds = "Migrazione già fatta";
                    break;
                case 249:
                    ds = "Messaggio errore ACK";
                    break;
                case 250:
                    ds = "Dispositivo già attivato";
                    break;
                case 251:
                    ds = "Errore caricamento crittografia";
                    break;
                case 252:
                    ds = "Comunicazione ethernet occupata";
                    break;
                case 253:
                    ds = "Chiave primaria mancante";
                    break;
                case 254:
                    ds = "Errore creazione CSR";
                    break;
                case 255:
                    ds = "Risposta XML non valida";
                    break;
                // 256 is the code ComandiCustom accepts as success on command 4007.
                case 256:
                    ds = "Servizio ETH disabilitato";
                    break;
                // The codes from 65536 up are a separate range from the register codes above.
                case 65536:
                    ds = "Comando sconosciuto";
                    break;
                case 65537:
                    ds = "Errore nell'apertura dell'oggetto richiesto";
                    break;
                case 65538:
                    ds = "Errore nell'apertura dell'oggetto richiesto";
                    break;
                case 65539:
                    ds = "";
                    break;
                case 65540:
                    ds = "Dato corrotto";
                    break;
                // 65541 is the code ChiudiCustom does not treat as a failed close.
                case 65541:
                    ds = "Errore nel comando della funzione esportata";
                    break;
                case 65542:
                    ds = "Protocollo del dispositivo non corretto (non è Custom DLL)";
                    break;
                case 65543:
                    ds = "Errore di comunicazione ritornato dalla stampante in fase di scrittura";
                    break;
                default:
                    break;
            }
            return ds;
        }

        /// <summary>
        /// Error text for the COM path: the numeric code followed by its ErrorListEnum name. A
        /// number with no member gets a null name, which the concatenation prints as nothing.
        /// Example: 5 gives "message - 5 - " + the name of member 5.
        /// </summary>
        private static void ImpostaErroreCustom(string messaggio, int errore)
        {
            string fields = Enum.GetName(typeof(ErrorListEnum), errore);
            Risposta = messaggio + " - " + (errore).ToString() + " - " + fields;
        }

        /// <summary>
        /// Opens the register link for CUSRT or CNCRT and reads serial and model. CUSRT uses the
        /// CeFWrapper singleton on the host and port in header fields 4 and 5; the other branch
        /// builds a CeFCom object, with the Ascol protocol for CNCRT. Errors end up in Risposta,
        /// and Main sends commands only when it is empty afterwards.
        /// </summary>
        private static void CollegamentoCustom(String[] parametricollegamento)
        {
            Risposta = string.Empty;
            int ret = Int32.MinValue;
            if (Program.Protocollo == "CUSRT")
            {
                Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom = new Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse(0, 0) ;
                
                // The port is parsed with Convert.ToInt32, so a field that is not a number throws
                // and the exception reaches Main's catch.
                errorecustom = Custom.CeFdll.CeFdllWrap.CeFWrapper.Instance.OpenEthernetPort(parametricollegamento[4], Convert.ToInt32(parametricollegamento[5]));
                if (errorecustom.PrinterError != Custom.CeFdll.CeFdllWrap.Enums.PrinterError.Success)
                    Program.ImpostaErrore("Errore - APERTURA : ", errorecustom);
                else
                {
                    if (String.IsNullOrEmpty(Matricola))
                    {
                        SwRt.WriteLine("1511 " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        Program.ComandiCustom("1511");
                        if (String.IsNullOrEmpty(Risposta))
                            Matricola = ReadData.Substring(1, 11);
                    }
                    SwRt.WriteLine("1013 " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                    Program.ComandiCustom("1013");
                    if (String.IsNullOrEmpty(Risposta))
                        ModelloRT = ReadData;
                }
            }
            else
            {
                CUSRT = new Custom.CeFCom.CeFCom();
                if (Protocollo == "CNCRT")
                    CUSRT.CurrentProtocol = Custom.CeFCom.Enums.ProtocolTypeEnum.Ascol;
                else
                    CUSRT.CurrentProtocol = Custom.CeFCom.Enums.ProtocolTypeEnum.Custom;
                CUSRT.LogLevel = Custom.CeFCom.Enums.LogLevelEnum.NoLog;
                CUSRT.EncodingType = Custom.CeFCom.PrinterCodePages.EncodingTypeEnum.ASCII;
                // CEFOpenEth returns 0 on success, and any other value is named through
                // ErrorListEnum.
                ret = CUSRT.CEFOpenEth(parametricollegamento[4], Convert.ToInt32(parametricollegamento[5]));
                if (ret == 0)
                {
                    if (String.IsNullOrEmpty(Matricola))
                    {
                        Program.ComandiCustom("1511");
                        if (String.IsNullOrEmpty(Risposta))
                            Matricola = ReadData.Substring(1, 11);
                    }
                    SwRt.WriteLine("1013 " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                    Program.ComandiCustom("1013");
                    if (String.IsNullOrEmpty(Risposta))
                        ModelloRT = ReadData.Substring(0, 32);
                }
                else
                    Program.ImpostaErroreCustom("Errore - APERTURA : ", ret);
            }
            // Runs even after a failed open; with no model read it changes nothing.
            ImpostaPausaRtCustom();
        }

        /// <summary>
        /// Forces the five-second pause before copies when the model read from the register starts
        /// with either of the two prefixes tested below, compared in upper case. It overrides
        /// whatever header field 9 asked for.
        /// </summary>
        private static void ImpostaPausaRtCustom()
        {
            if (!String.IsNullOrEmpty(ModelloRT) && (ModelloRT.ToUpper().StartsWith("WINDKEY") || ModelloRT.ToUpper().StartsWith("X-KUBE F")))
                swPausaCopiaInterna = "S";
        }

        /// <summary>
        /// Closes the CUSRT or CNCRT link. Risposta is cleared first, so after a good close it is
        /// empty and Main can build the receipt line. On CUSRT the code 65541 is accepted as a
        /// normal close.
        /// </summary>
        private static void ChiudiCustom(String[] parametricollegamento)
        {
            Risposta = string.Empty;
            if (Protocollo == "CUSRT")
            {
                Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom = Custom.CeFdll.CeFdllWrap.CeFWrapper.Instance.ClosePort();
                if (errorecustom.PrinterError != Custom.CeFdll.CeFdllWrap.Enums.PrinterError.Success && errorecustom.PrinterError != (Custom.CeFdll.CeFdllWrap.Enums.PrinterError)65541)
                    Program.ImpostaErrore("Errore - CHIUSURA : ", errorecustom);
            }
            else
            {
                int ret = CUSRT.CEFClose();
                if (ret != 0)
                    Program.ImpostaErroreCustom("Errore - CHIUSURA : ", ret);
            }
        }

        /// <summary>
        /// Downloads a receipt PDF from the register's web server. The date payload is reordered
        /// from ddMMyyyy to yyyyMMdd and joined with closure, receipt and serial. Example: closure
        /// "0124", receipt "0042" and serial S give "yyyyMMdd_Z0124_N0042_S.pdf". The file is
        /// fetched from the PDFEX folder of the host in header field 4 and saved in the folder
        /// named by payload 4, which is created if missing.
        /// </summary>
        private static void ScaricoPDFCustom(String[] parametri, String[] parametricollegamento)
        {
            string nomefilerimoto = parametri[1].Substring(4, 4) + parametri[1].Substring(2, 2) + parametri[1].Substring(0, 2);
            nomefilerimoto = nomefilerimoto + "_Z" + parametri[2];
            nomefilerimoto = nomefilerimoto + "_N" + parametri[3];
            nomefilerimoto = nomefilerimoto + "_" + Matricola;
            nomefilerimoto += ".pdf";

            if (!Directory.Exists(parametri[4]))
                Directory.CreateDirectory(parametri[4]);

            var nomefilelocale = parametri[4] + "/" + nomefilerimoto;
            string url = "http://" + parametricollegamento[4] + "/PDFEX/" + nomefilerimoto;
            try
            {
                using (System.Net.WebClient client = new System.Net.WebClient())
                {
                    // The serial is both the user name and the password.
                    client.Credentials = new System.Net.NetworkCredential(Matricola, Matricola);
                    client.DownloadFile(url, nomefilelocale);
                }
            }
            catch (Exception ex)
            {
                // A failed download becomes the answer instead of throwing to the caller.
                Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
        }

        /// <summary>
        /// Deletes the same PDF on the register through a command instead of HTTP. The name is
        /// built exactly as in ScaricoPDFCustom, so both refer to one file.
        /// </summary>
        private static void CancellaPDFCustom(String[] parametri, String[] parametricollegamento)
        {
            string nomefilerimoto = parametri[1].Substring(4, 4) + parametri[1].Substring(2, 2) + parametri[1].Substring(0, 2);
            nomefilerimoto = nomefilerimoto + "_Z" + parametri[2];
            nomefilerimoto = nomefilerimoto + "_N" + parametri[3];
            nomefilerimoto = nomefilerimoto + "_" + Matricola;
            nomefilerimoto += ".pdf";

            // The fixed "6616036" prefix is sent with the file name appended; bridator first four
            // characters form the reply key used by ComandiCustom.
            var comandocanc = "6616036" + nomefilerimoto;

            Program.ComandiCustom(comandocanc);
        }

        /// <summary>
        /// Sends one command and leaves the reply data in ReadData or an error in Risposta,
        /// clearing both first. CUSRT goes through CeFWrapper's SendCommand and ReadPort, and CNCRT
        /// through CEFWrite and CEFRead on the COM object. Command 4007 failing with code 256
        /// counts as success with empty data, and any exception becomes a "Comandoex" error.
        /// </summary>
        private static void ComandiCustom(String comando)
        {
            Program.ReadData = String.Empty;
            Program.Risposta = String.Empty;
            string responso = string.Empty;
            int ret = Int32.MinValue;
            try
            {
                if (Program.Protocollo == "CUSRT")
                {
                    Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom = Custom.CeFdll.CeFdllWrap.CeFWrapper.Instance.SendCommand(comando);
                    if (errorecustom.PrinterError != Custom.CeFdll.CeFdllWrap.Enums.PrinterError.Success)
                    {
                        if (comando == "4007" && errorecustom.PrinterError == (Custom.CeFdll.CeFdllWrap.Enums.PrinterError)256)
                        {
                            Program.ReadData = String.Empty;
                            Risposta = String.Empty;
                        }
                        else
                            Program.ImpostaErrore("Errore - Comando : " + comando, errorecustom);
                    }
                    else
                    {
                        // The reply is read only after a successful send, and on CUSRT its data is
                        // kept whole.
                        Custom.CeFdll.CeFdllWrap.DataReturn.ReadPortResponse using4Resp = Custom.CeFdll.CeFdllWrap.CeFWrapper.Instance.ReadPort();
                        if (using4Resp.PrinterError != Custom.CeFdll.CeFdllWrap.Enums.PrinterError.Success)
                        {
                            if (comando == "4007" && errorecustom.PrinterError == (Custom.CeFdll.CeFdllWrap.Enums.PrinterError)256)
                            {
                                Program.ReadData = String.Empty;
                                Risposta = String.Empty;
                            }
                            else
                                Program.ImpostaErrore("Errore - Read Comando : " + comando, errorecustom);
                        }
                        else
                            Program.ReadData = using4Resp.Data;
                    }
                }
                else
                {
                    ret = Program.CUSRT.CEFWrite(comando);
                    if (ret == 0)
                    {
                        // The reply is read with only the first four characters of the command as
                        // bridator key, so longer commands such as the PDF delete still pair with their
                        // four-character code.
                        ret = Program.CUSRT.CEFRead(comando.Substring(0, 4), out responso);
                        // The raw reply is traced before it is parsed, so rt.txt shows it even
                        // when it holds an error.
                        Program.SwRt.WriteLine("Read - " + comando + " - " + responso);
                        // "ERR" in characters 3 to 5 marks a register error, and the two
                        // characters after it are its number. Example: "xxxERR16" gives 16,
                        // described as "Fine carta". A reply shorter than eight characters throws
                        // here and ends in the catch below.
                        if (responso.Substring(3, 3) == "ERR")
                        {
                            ret = Convert.ToInt32(responso.Substring(6, 2));
                            string ds = Program.ImpostaDescrizioneErroreCustom(ret);
                            Program.Risposta = "Errore - Read Comando : " + comando + " - " + responso.Substring(6, 2) + " - " + ds;
                        }
                        else
                        {
                            if (ret != 0)
                            {
                                if (comando == "4007" && ret == 256)
                                {
                                    Program.ReadData = String.Empty;
                                    Risposta = String.Empty;
                                }
                                else
                                    Program.ImpostaErroreCustom("Errore - Read Comando : " + comando, ret);
                            }
                            else
                                Program.ReadData = responso.Substring(7);
                        }
                    }
                    else
                    {
                        if (comando == "4007" && ret == 256)
                        {
                            Program.ReadData = String.Empty;
                            Risposta = String.Empty;
                        }
                        else
                            Program.ImpostaErroreCustom("Errore - Comando : " + comando, ret);
                    }
                }
            }
            catch (Exception ex)
            {
                // Exceptions, such as an out-of-range cut of a short reply, become the answer here
                // rather than reaching Main.
                Program.Risposta = "Errore - Comandoex : " + comando + " - " + ex.Message;
            }
        }

        /// <summary>
        /// Collects the CWSRT RT data in three requests, each written to scontrinocustom.txt: the
        /// model from cpuRel, the closure number from zSetNumber, and the raw directIO 1106 buffer.
        /// An error in any request ends the method. The loops walk only the document's top-level
        /// nodes, so they match only when the reply's root element is named response or infoResp.
        /// </summary>
        public static void LeggiRTCustomWS(String[] parametricollegamento)
        {
            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerCommand>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "   <queryPrinterStatus></queryPrinterStatus>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");
            XmlDocument response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "RT");
            if (!String.IsNullOrEmpty(Program.Risposta))
                return;

            foreach (XmlNode childNode in response)
            {
                if (childNode.Name == "response")
                {
                    foreach (XmlElement nodo in childNode.ChildNodes)
                    {
                        if (nodo.Name == "addInfo")
                        {
                            foreach (XmlElement nodoinfo in nodo.ChildNodes)
                            {
                                if (nodoinfo.Name == "cpuRel")
                                    ModelloRT = nodoinfo.InnerText;
                            }
                        }
                    }
                }
            }

            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerCommand>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "   <getInfo></getInfo>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");
            response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "RT");
            if (!String.IsNullOrEmpty(Program.Risposta))
                return;

            foreach (XmlNode childNode in response)
            {
                if (childNode.Name == "infoResp")
                {
                    foreach (XmlElement nodo in childNode.ChildNodes)
                    {
                        if (nodo.Name == "zSetNumber")
                            NrChiusura = Convert.ToInt32(nodo.InnerText).ToString("0000");
                    }
                }
            }

            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerCommand>" + Environment.NewLine;
            // directIO 1106 is sent with empty data. Bridator raw responseBuf is left in ReadData for
            // the caller to parse.
            ComandiCustomWS = ComandiCustomWS + "   <directIO command=" + Quote + "1106" + Quote + " data=" + Quote + Quote + "></directIO>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");
            response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "RT");
            if (!String.IsNullOrEmpty(Program.Risposta))
                return;

            foreach (XmlNode childNode in response)
            {
                if (childNode.Name == "response")
                {
                    foreach (XmlElement nodo in childNode.ChildNodes)
                    {
                        if (nodo.Name == "addInfo")
                        {
                            foreach (XmlElement nodoinfo in nodo.ChildNodes)
                            {
                                if (nodoinfo.Name == "responseBuf")
                                    ReadData = nodoinfo.InnerText;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Asks the register for a duplicate of the last receipt; the outcome is reported only
        /// through Risposta.
        /// </summary>
        public static void RistampaScontrinoCustomWS(String[] parametricollegamento)
        {
            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerFiscalReceipt>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "<printDuplicateReceipt />" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerFiscalReceipt>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");

            XmlDocument response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "Copie");
        }

        /// <summary>
        /// Posts scontrino.txt as it stands and reads the children of addInfo. For V, AN and RS it
        /// takes nClose and fiscalDoc as text; for any other function, responseBuf. The function
        /// name labels the error and the dump files. ReadData is not cleared first, so a reply
        /// without responseBuf leaves the earlier value in place.
        /// </summary>
        public static void LeggiCMDCustomWS(String[] parametricollegamento, String[] parametri, string funzione)
        {
            XmlDocument response = Program.EseguiWSCustom(parametricollegamento, "scontrino.txt", funzione);
            if (!String.IsNullOrEmpty(Program.Risposta))
                return;

            foreach (XmlNode childNode in response)
            {
                if (childNode.Name == "response")
                {
                    foreach (XmlElement nodo in childNode.ChildNodes)
                    {
                        if (nodo.Name == "addInfo")
                        {
                            foreach (XmlElement nodoinfo in nodo.ChildNodes)
                            {
                                if (funzione == "V" || funzione == "AN" || funzione == "RS")
                                {
                                    if (nodoinfo.Name == "nClose")
                                        NrChiusura = nodoinfo.InnerText;
                                    if (nodoinfo.Name == "fiscalDoc")
                                        NrScontrino = nodoinfo.InnerText;
                                }
                                else
                                {
                                    if (nodoinfo.Name == "responseBuf")
                                        ReadData = nodoinfo.InnerText;
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Reads the open closure and the last receipt over the web service: zSetNumber plus one,
        /// then the receipt number at offset 56 of the getRecTotal buffer, the same offset the
        /// local path reads from reply 1003. Example: zSetNumber "123" gives "0124".
        /// </summary>
        public static void LeggiUltimoScontrinoCustomWS(String[] parametricollegamento)
        {
            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerCommand>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "   <getInfo></getInfo>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");

            XmlDocument response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "USC");
            if (!String.IsNullOrEmpty(Program.Risposta))
                return;

            foreach (XmlNode childNode in response)
            {
                if (childNode.Name == "infoResp")
                {
                    foreach (XmlElement nodo in childNode.ChildNodes)
                    {
                        if (nodo.Name == "zSetNumber")
                            NrChiusura = (Convert.ToInt32(nodo.InnerText) + 1).ToString("0000");
                    }
                }
            }

            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerFiscalReceipt>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "   <getRecTotal></getRecTotal>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerFiscalReceipt>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");

            response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "USS");
            if (!String.IsNullOrEmpty(Program.Risposta))
                return;

            foreach (XmlNode childNode in response)
            {
                if (childNode.Name == "response")
                {
                    foreach (XmlElement nodo in childNode.ChildNodes)
                    {
                        if (nodo.Name == "addInfo")
                        {
                            foreach (XmlElement nodoinfo in nodo.ChildNodes)
                            {
                                if (nodoinfo.Name == "responseBuf")
                                    ReadData = nodoinfo.InnerText;
                            }
                        }
                    }
                }
            }
            // The buffer must be at least 60 characters long, and its four characters at offset 56
            // must be a number.
            NrScontrino = Convert.ToInt32(ReadData.Substring(56, 4)).ToString("0000");
        }

        #region Comandi WS custom

        /// <summary>
        /// Asks for the printer status and saves the reply to fccustomrisposta.xml. On error it
        /// returns null, with Risposta already set.
        /// </summary>
        public static string CtrCartaCustomWS(string[] parametricollegamento)
        {
            TestataCustomWS();
            ComandiCustomWS += "<printerCommand>" + Environment.NewLine;
            ComandiCustomWS += "   <queryPrinterStatus></queryPrinterStatus>" + Environment.NewLine;
            ComandiCustomWS += "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("fccustom.txt");
            XmlDocument xmldocument = EseguiWSCustom(parametricollegamento, "fccustom.txt", "RT");
            if (!string.IsNullOrEmpty(Risposta)) return null;
            xmldocument.Save("fccustomrisposta.xml");
            foreach (XmlNode x in xmldocument)
            {
                if (x.Name == "response")
                {
                    foreach (XmlElement e in x.ChildNodes)
                    {
                        if (e.Name == "addInfo")
                        {
                            foreach (XmlElement f in e.ChildNodes)
                            {
                                if (f.Name == "printerStatus") ReadData = f.InnerText;
                            }
                        }
                    }
                }
            }
            string ctr = "0";
            // Only the fourth character of the printerStatus string is tested. A "1" there returns
            // "1" and anything else returns "0". A response with no printerStatus node leaves
            // ReadData at bridator previous value, so a shorter string throws here.
            if (ReadData.Substring(3, 1) == "1") ctr = "1";
            return ctr;
        }
        /// <summary>
        /// Checks whether a refund may be issued. The request is payload 2, then a beginRtDocRefund
        /// element with checkOnly "1" built from fixed offsets of payload 3, then the last payload,
        /// all written as given. A responseBuf of "0" or "2" is an error, and "1" sends
        /// scontrino.txt as the real refund.
        /// </summary>
        public static void LeggiVerificaStornoCustomWS(string[] parametricollegamento, string[] parametri, string funzione)
        {
            TestataCustomWS();
            ComandiCustomWS += parametri[2] + Environment.NewLine;
            // Offsets into payload 3: closure at 26, document number at 44, six date characters at
            // 57 and the 11-character serial at 92. Payload 3 must therefore be at least 103
            // characters long.
            string f = "<beginRtDocRefund docRefZ=" + Quote + parametri[3].Substring(26, 4) + Quote;
            f += " docRefNumber=" + Quote + parametri[3].Substring(44, 4) + Quote;
            f += " docDate=" + Quote + parametri[3].Substring(57, 6) + Quote;
            f += " printPreview=" + Quote + "0" + Quote;
            f += " fiscalSerial=" + Quote + parametri[3].Substring(92, 11) + Quote;
            f += " checkOnly=" + Quote + "1" + Quote;
            f += "/>";
            ComandiCustomWS += f + Environment.NewLine;
            ComandiCustomWS += parametri[parametri.Length - 1] + Environment.NewLine;
            PiedeCustomWS("scontrinorscustom.txt");
            XmlDocument xmldocument = EseguiWSCustom(parametricollegamento, "scontrinorscustom.txt", "RSC");
            // EseguiWSCustom returns null exactly when it set Risposta, so this test matches the
            // Risposta checks used elsewhere.
            if (xmldocument == null) return;
            foreach (XmlNode x in xmldocument)
            {
                if (x.Name == "response")
                {
                    foreach (XmlElement e in x.ChildNodes)
                    {
                        if (e.Name == "addInfo")
                        {
                            foreach (XmlElement el in e.ChildNodes)
                            {
                                if (el.Name == "responseBuf") ReadData = el.InnerText;
                            }
                        }
                    }
                }
            }
            // A reply other than "0", "1" or "2" leaves Risposta empty and sends nothing more.
            if (ReadData == "0")
            {
                Risposta = "Errore - annullamento : Documento non trovato";
            }
            else if (ReadData == "2")
            {
                Risposta = "Errore - annullamento : Operazione non permessa";
            }
            else if (ReadData == "1")
            {
                LeggiCMDCustomWS(parametricollegamento, parametri, "RS");
            }
        }

        /// <summary>
        /// Web-service counterpart of ScaricoPDFCustom, with the same file name, URL and
        /// credentials.
        /// </summary>
        private static void ScaricoPDFCustomWS(string[] parametri, string[] parametricollegamento)
        {
            string nomefilerpc = parametri[1].Substring(4, 4) + parametri[1].Substring(2, 2) + parametri[1].Substring(0, 2);
            nomefilerpc += "_Z" + parametri[2];
            nomefilerpc += "_N" + parametri[3];
            nomefilerpc += "_" + Matricola;
            nomefilerpc += ".pdf";
            if (!Directory.Exists(parametri[4])) Directory.CreateDirectory(parametri[4]);
            string percorso = parametri[4] + "/" + nomefilerpc;
            string nomefilert = "http://" + parametricollegamento[4] + "/PDFEX/" + nomefilerpc;

            try
            {
                //Scarico il file via http
                using (WebClient client = new WebClient())
                {
                    client.Credentials = new NetworkCredential(Matricola, Matricola);
                    client.DownloadFile(nomefilert, percorso);
                }
            }
            catch (Exception e)
            {
                Risposta = "Errore - scarico pdf:  - " + e.Message;
            }
        }

        /// <summary>
        /// Deletes the PDF through a deleteDematerialized request that names "PDFEX/" plus the same
        /// file name; the reply is saved to cpdfcustomrisposta.xml.
        /// </summary>
        private static void CancellaPDFCustomWS(string[] parametri, string[] parametricollegamento)
        {
            string nomefilerpc = parametri[1].Substring(4, 4) + parametri[1].Substring(2, 2) + parametri[1].Substring(0, 2);
            nomefilerpc += "_Z" + parametri[2];
            nomefilerpc += "_N" + parametri[3];
            nomefilerpc += "_" + Matricola;
            nomefilerpc += ".pdf";
            TestataCustomWS();
            ComandiCustomWS += "<printerCommand>" + Environment.NewLine;
            ComandiCustomWS += "   <deleteDematerialized file =" + Quote + "PDFEX/" + nomefilerpc + Quote + "/>" + Environment.NewLine;
            ComandiCustomWS += "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("cpdfcustom.txt");
            XmlDocument xmldocument = EseguiWSCustom(parametricollegamento, "cpdfcustom.txt", "RT");
            if (!string.IsNullOrEmpty(Risposta)) return;
            xmldocument.Save("cpdfcustomrisposta.xml");
        }
        /// <summary>
        /// Starts a new request. The buffer is replaced, not appended to, so this must be called
        /// before any element is added.
        /// </summary>
        private static void TestataCustomWS()
        {
            ComandiCustomWS = "<?xml version=" + Quote + "1.0" + Quote + " encoding=" + Quote + "utf-8" + Quote + "?>" + Environment.NewLine;
        }

        /// <summary>
        /// Writes the buffer to a file with the StreamWriter default UTF-8 encoding. The buffer
        /// itself is kept, so EseguiWSCustom can write it again under another name on failure.
        /// </summary>
        private static void PiedeCustomWS(string nomefile)
        {
            StreamWriter swtemp = new StreamWriter(nomefile);
            swtemp.Write(ComandiCustomWS);
            swtemp.Flush();
            swtemp.Close();
            swtemp.Dispose();
            GC.SuppressFinalize(swtemp);
        }
        /// <summary>
        /// Posts an XML file to /xml/printer.htm on the host in header field 4 and returns the
        /// parsed reply, or null with Risposta set. The file is loaded as XML first, so it must be
        /// well-formed, and it is sent as ASCII bytes over HTTP/1.0 with Basic authentication
        /// serial:serial. A reply whose root response has success "false" becomes an error with its
        /// status code and description.
        /// </summary>
        public static XmlDocument EseguiWSCustom(string[] parametricollegamento, string comandicustom, string funzione)
        {
            Risposta = string.Empty;
            XmlDocument xmldocument = new XmlDocument();
            xmldocument.Load(comandicustom);
            // Characters outside ASCII become '?' in the bytes sent.
            Byte[] bytes = System.Text.Encoding.ASCII.GetBytes(xmldocument.InnerXml);
            HttpWebRequest request = WebRequest.Create("http://" + parametricollegamento[4] + "/xml/printer.htm") as HttpWebRequest;
            request.ProtocolVersion = HttpVersion.Version10;
            request.Method = "POST";
            request.ContentType = "text/plain";
            request.ContentLength = bytes.Length;
            string authInfo = Convert.ToBase64String(System.Text.Encoding.GetEncoding("ISO-8859-1").GetBytes(Matricola + ":" + Matricola));
            request.Headers.Add("Authorization", "Basic " + authInfo);
            XmlDocument xdr = new XmlDocument();
            try
            {
                Stream stream = request.GetRequestStream();
                stream.Write(bytes, 0, bytes.Length);
                stream.Close();
                HttpWebResponse response = request.GetResponse() as HttpWebResponse;
                StreamReader sr = new StreamReader(response.GetResponseStream());
                var responseText = sr.ReadToEnd();
                xdr.LoadXml(responseText);
                bool success = true;
                string statuserror = string.Empty;
                string addinfo = string.Empty;
                foreach (XmlNode x in xdr)
                {
                    if (x.Name == "response")
                    {
                        foreach (XmlAttribute xm in x.Attributes)
                        {
                            if (xm.Name == "success") success = Convert.ToBoolean(xm.Value);
                            if (xm.Name == "status" && !success) statuserror = xm.Value;
                        }
                    }
                }
                // Example: success="false" and status="16" with funzione "V" give "Errore - V : 16
                // - Fine carta". A status that is not a number throws, and the catch below turns
                // it into a generic error.
                if (!success) Risposta = "Errore - " + funzione + " : " + statuserror + " - " + ImpostaDescrizioneErroreCustom(Convert.ToInt32(statuserror));
            }
            catch (WebException wex)
            {
                Risposta = "Errore - " + wex.Message;
            }
            catch (Exception wex)
            {
                Risposta = "Errore - " + wex.Message;
            }
            // On failure the command file is saved again under the function name, and the response,
            // when the register sent one, under "<funzione>customrisposta.xml", so both stay
            // available for diagnosis. The method then returns null.
            if (!string.IsNullOrEmpty(Risposta))
            {
                PiedeCustomWS(funzione.Trim() + "custom.txt");
                if (xdr.DocumentElement != null)
                    xdr.Save(funzione.Trim() + "customrisposta.xml");
                xdr = null;
            }
            return xdr;
        }
        /// <summary>
        /// Reads serial and model through the OLIRT file exchange. In the reply, the fourth line
        /// gives the serial and the fifth to seventh lines the parts of the model, each as the
        /// fourth ';' field after the 11-character prefix, joined with spaces.
        /// </summary>
        private static void LeggiMatricolaOlivetti(string[] parametricollegamento)
        {
            Risposta = string.Empty;
            string risposta = string.Empty;
            bool controllo = AttesaOlivetti(parametricollegamento, @"Olivetti\MatricolaOlivetti.txt", true);
            if (controllo)
            {
                Matricola = FileOutOlivetti[3].Substring(11).Split(';')[3].Trim();
                ModelloRT = FileOutOlivetti[4].Substring(11).Split(';')[3].Trim();
                ModelloRT = ModelloRT + " " + FileOutOlivetti[5].Substring(11).Split(';')[3].Trim();
                ModelloRT = ModelloRT + " " + FileOutOlivetti[6].Substring(11).Split(';')[3].Trim();
                SwRt.WriteLine("Matricola : " + Matricola + " - Modello : " + ModelloRT);
            }
            else
            {
                // Only a missing or failed reply reaches here; the model and serial keep their
                // earlier values.
                Risposta = "Errore - Collegamento RT";
                SwRt.WriteLine("Errore collegamento RT");
            }
        }
        /// <summary>
        /// Turns an "ESITO : KO." reply into an error that names the failed command line. Only the
        /// first detail line is used: its characters 1 to 3 give the 1-based number of the failing
        /// line in the sent file. The code follows "=", or, when the line has a ':', the main code
        /// is 8 and the sub-code follows the colon. Any other outcome line is reported as it
        /// stands.
        /// </summary>
        private static void ImpostaErroreOlivetti(string[] lines, string nomefile)
        {
            string[] righe = System.IO.File.ReadAllLines(nomefile);
            if (FileOutOlivetti[2] == "ESITO : KO.")
            {
                for (int i = 3; i < lines.Length; i++)
                {
                    int codicecomando = Convert.ToInt32(lines[i].Substring(1, 3));
                    int codiceerrore1 = 0;
                    int codiceerrore2 = 0;
                    int pos = lines[i].IndexOf("=");
                    int pos2 = lines[i].IndexOf(":");
                    if (pos2 > 0)
                    {
                        codiceerrore1 = 8;
                        codiceerrore2 = Convert.ToInt32(lines[i].Substring(pos2 + 1).Trim());
                    }
                    else
                    {
                        codiceerrore1 = Convert.ToInt32(lines[i].Substring(pos + 1).Trim());
                        codiceerrore2 = 0;
                    }
                    // Example: a detail line with "005" in characters 1 to 3 that ends in "=7"
                    // points at the fifth line of the sent file and gives code 7/0, "Anomalia
                    // carta".
                    ImpostaErroreOlivetti(righe[codicecomando - 1], codiceerrore1, codiceerrore2);
                    break;
                }
            }
            else
            {
                Risposta = "Errore - " + FileOutOlivetti[2];
            }
        }

        /// <summary>
        /// Builds the OLIRT error text "Errore - Comando : line - main/sub - description" from the
        /// two codes.
        /// </summary>
        private static void ImpostaErroreOlivetti(string comando, int errore1, int errore2)
        {
            string errore = string.Empty;
            // errore1 is the main device code. Only code 8 uses errore2, looked up in bridator own
            // table. Main codes not listed leave the description empty.
            switch (errore1)
            {
                case 1: errore = "Perifica sconnessa"; break;
                case 2: errore = "Comando non gestito"; break;
                case 3: errore = "String non valida"; break;
                case 4: errore = "Paper jam slip"; break;
                case 5: errore = "comando non compatibile"; break;
                case 6: errore = "Cover aperta"; break;
                case 7: errore = "Anomalia carta"; break;
                case 8:
                    switch (errore2)
                    {
                        case 1: errore = "Supero limite di Input"; break;
                        case 2: errore = "Supero capacita’ registro interno"; break;
                        case 3: errore = "Sequenza errata"; break;
                        case 4: errore = "Scontrino aperto"; break;
                        case 5: errore = "Comando non gestito"; break;
                        case 6: errore = "Quantita’ uguale a 0 (zero)"; break;
                        case 7: errore = "Supero limite quantita’"; break;
                        case 8: errore = "Comando non consentito"; break;
                        case 9: errore = "Prezzo non programmato"; break;
                        case 10: errore = "Ammontare non introdotto"; break;
                        case 11: errore = "Elemento Non presente"; break;
                        case 12: errore = "Link a percentuale IVA non presente"; break;
                        case 13: errore = "Supero limite LALO"; break;
                        case 14: errore = "Supero limite HALO"; break;
                        case 15: errore = "Ammontare uguale a 0 (zero)"; break;
                        case 16: errore = "Corrispettivo IVA negativo"; break;
                        case 17: errore = "Totale ticket negativo"; break;
                        case 18: errore = "Ammontare corrispettivo IVA uguale a 0 (zero)"; break;
                        case 19: errore = "Sconto superiore all’ammontare"; break;
                        case 20: errore = "Cambio valuta non programmato"; break;
                        case 21: errore = "Obbligo di esecuzione Rapporto Fiscale"; break;
                        case 22: errore = "Data superiore di 2 gg rispetto alla chiusura giornaliera"; break;
                        case 23: errore = "Obbligo di chiusura Rapporto Fiscale"; break;
                        case 24: errore = "Bonifico disabilitato"; break;
                        case 25: errore = "Sconto disabilitato"; break;
                        case 26: errore = "Reso Merce disabilitato"; break;
                        case 27: errore = "Input del prezzo disabilitato"; break;
                        case 28: errore = "Cassetto chiuso"; break;
                        case 29: errore = "Codice Fiscale errato"; break;
                        case 30: errore = "Percentuale di Sconto e Maggiorazione non programmata"; break;
                        case 31: errore = "Manca Link a Reparto"; break;
                        case 32: errore = "Valore inferiore limite minimo"; break;
                        case 33: errore = "Supero importo Resto impostato"; break;
                        case 34: errore = "Slip Printer non configurata"; break;
                        case 35: errore = "Slip Printer non risponde"; break;
                        case 36: errore = "Obbligo di introduzione Operatore"; break;
                        case 37: errore = "Operatore disabilitato"; break;
                        case 38: errore = "Chiudere il turno dell’Operatore"; break;
                        case 39: errore = "Password Operatore errata"; break;
                        case 40: errore = "Errore database Operatore"; break;
                        case 41: errore = "Supero limite del Credito"; break;
                        case 42: errore = "Descrittore non introdotto"; break;
                        case 43: errore = "Valore non programmato"; break;
                        case 44: errore = "Nome Cliente non programmato"; break;
                        case 45: errore = "Carta Chip non presente"; break;
                        case 46: errore = "Carta Chip presente"; break;
                        case 47: errore = "Borsellino non abilitato"; break;
                        case 48: errore = "Carta Chip Scaduta"; break;
                        case 49: errore = "Carta Chip con PIN (non gestita attualmente)"; break;
                        case 50: errore = "Carta diversa da quella che ha iniziato il pagamento"; break;
                        case 51: errore = "Chiave Borsellino diversa da quella utilizzata precedentemente."; break;
                        case 52: errore = "Chiave Carta diversa da quella utilizzata precedentemente"; break;
                        case 53: errore = "Chiave Concessionario diversa da quella utilizzata precedentemente"; break;
                        case 54: errore = "Carta Chip non OLIVETTI"; break;
                        case 55: errore = "Carta Chip prima revisione (non gestita)"; break;
                        case 56: errore = "Supero massimo punti"; break;
                        case 57: errore = "Supero FIDO"; break;
                        case 58: errore = "Errore generico su Carta Chip (Scrittura KO)"; break;
                        case 61: errore = "Errore supero limite scontrino multiplo"; break;
                        case 62: errore = "Ricevuta aperta"; break;
                        case 63: errore = "Fattura aperta"; break;
                        case 64: errore = "Buffer overflow per fattura ordinaria/fattura o ricevuta"; break;
                        case 65: errore = "Errore programmazione modulo slip printe"; break;
                        case 66: errore = "Non ci sono sconrini fiscali"; break;
                        case 67: errore = "Errore memoria fiscale"; break;
                        case 68: errore = "Supero capacita’ registro."; break;
                        case 69: errore = "Display cliente sconnesso"; break;
                        case 70: errore = "Stampante sconnessa"; break;
                        case 71: errore = "Supero temperatura della testina."; break;
                        case 72: errore = "Fatturazione differita, errore lettura file cliente"; break;
                        case 73: errore = "Fallito accesso al DB Reparti"; break;
                        case 74: errore = "Fallito accesso al DB PLU Interni"; break;
                        case 75: errore = "Fallito accesso al DB PLU accesso Indiretto"; break;
                        case 76: errore = "Fallito accesso al DB PLU BCR"; break;
                        case 77: errore = "Fallito accesso al DB Iva"; break;
                        case 78: errore = "Fallito accesso al DB Gruppi"; break;
                        case 79: errore = "Fallito accesso al DB Orari"; break;
                        case 80: errore = "Fallito accesso al DB Sconti e Maggiorazioni"; break;
                        case 81: errore = "Fallito accesso al DB Sconti in percentuale"; break;
                        case 82: errore = "Fallito accesso al DB Sconti in assoluto"; break;
                        case 83: errore = "Fallito accesso al DB Maggiorazioni in percentuale."; break;
                        case 84: errore = "Fallito accesso al DB Maggiorazioni in assoluto"; break;
                        case 85: errore = "Fallito accesso al DB Pagamenti"; break;
                        case 86: errore = "Fallito accesso al DB Pagamenti legati agli operatori"; break;
                        case 87: errore = "Fallito accesso al DB Clienti"; break;
                        case 88: errore = "DGFE non funzionante"; break;
                        case 89: errore = "Valore Stock vuoto"; break;
                        case 90: errore = "Periferica sconnessa"; break;
                        case 96: errore = "Scritta TOTALE"; break;
                        case 97: errore = "POS : sconnesso"; break;
                        case 98: errore = "POS : errore pagamento"; break;
                        case 99: errore = "POS : disabilitato"; break;
                        case 102: errore = "POS : pagamento bloccato"; break;
                        case 103: errore = "Effettuare lo Z20"; break;
                        case 104: errore = "DGFE pieno : necessario Z10"; break;
                        case 105: errore = "DGFE pieno : necessario cambio"; break;
                        case 106: errore = "Errore input della DATA"; break;
                        case 107: errore = "DGFE : annullo o nota di credito NON presente"; break;
                        case 108: errore = "Necessario Z10 per passaggio a MF"; break;
                        case 109: errore = "Necessario Z10 per passaggio a RT"; break;
                        case 110: errore = "Certificato Agenzia Entrate scaduto"; break;
                        case 111: errore = "Obbligo reinvio dati RT"; break;
                        case 112: errore = "Obbligo export dati RT"; break;
                        case 113: errore = "Fattura B2B o PA: manca il codice fiscale"; break;
                        case 114: errore = "Fattura B2C : manca la partita IVA"; break;
                        // An unlisted sub-code under main code 8 gets a generic text instead of an
                        // empty one.
                        default: errore = "Anomalia generica"; break;
                    }
                    break;
                case 9: errore = "Supero limite temperatura"; break;
                case 10: errore = "Ritirare la carta fino alla fine"; break;
                case 11: errore = "Fine carta"; break;
                case 12: errore = "journal paper near end"; break;
                case 13: errore = "journal  paper empty"; break;
                case 14: errore = "receipt paper near end/journal paper near end"; break;
                case 15: errore = "receipt paper near end/journal paper empty"; break;
                case 16: errore = "receipt paper empty/journal paper near end"; break;
                case 17: errore = "receipt paper empty/journal paper empty"; break;
                case 18: errore = "slipbytop paper near end"; break;
                case 19: errore = "slipbytop paper empty"; break;
                case 20: errore = "slipbyfront paper near end"; break;
                case 21: errore = "slipbyfront paper empty"; break;
                case 22: errore = "slipbytop paper near end/slip by front paper near end"; break;
                case 23: errore = "slipbytop paper near end/slip by front paper empty"; break;
                case 24: errore = "slipbytop paper empty/slip by front paper near end"; break;
                case 25: errore = "slipbytop paper empty/slip by front paper empty"; break;
                case 26: errore = "chipcard inserita"; break;
                case 27: errore = "chipcard assente"; break;
                case 28: errore = "chipcard bloccato"; break;
                case 29: errore = "richiesta esecuzione rapporto fiscale per cambio giorno  lavorativo"; break;
                case 30: errore = "fine memoria fiscale"; break;
                case 31: errore = "chiamate stac esaurite"; break;
                case 32: errore = "overflow registro"; break;
                case 33: errore = "sconto non valido"; break;
                case 34: errore = "promozione non valida"; break;
                case 35: errore = "totale scontrino negativo"; break;
                case 37: errore = "obbligo trasformazione in euro"; break;
                case 38: errore = "data minore di  ultimo  rapporto fiscale"; break;
                case 39: errore = "data maggiore di  ultimo  rapporto fiscale"; break;
                case 40: errore = "rapporto fiscale aperto"; break;
                case 41: errore = "Monitor"; break;
                case 42: errore = "scontrino fiscale aperto"; break;
                case 43: errore = "scontrino non fiscale aperto"; break;
                case 44: errore = "attesa pagamento"; break;
                case 45: errore = "attesa chiusura scontrino"; break;
                case 46: errore = "appendice scontrino aperta"; break;
                case 47: errore = "sezione aperta"; break;
                case 48: errore = "documento aperto"; break;
                case 49: errore = "scontrino periodico aperto"; break;
                case 50: errore = "errore fisico Tx"; break;
                case 51: errore = "errore frame Rx"; break;
                case 52: errore = "errore stato segnali modem"; break;
                case 53: errore = "database non formattato"; break;
                case 54: errore = "elemento gia esistente"; break;
                case 55: errore = "elemento non esistente"; break;
                case 56: errore = "database pieno"; break;
                case 60: errore = "quasi fine inchiostro"; break;
                case 61: errore = "fine inchiostro"; break;
                case 62: errore = "cartuccia assente"; break;
                case 82: errore = "errore attesa restart"; break;
                case 83: errore = "macchina gia fiscalizata"; break;
                case 85: errore = "errore bruciatura eprom"; break;
                case 95: errore = "errore Id integrazione"; break;
                case 101: errore = "giornale elettronico esaurito"; break;
                case 130: errore = "buffer overflow (fattura ordinaria)"; break;
                case 131: errore = "dimensione modulo non sufficiente(fattura / ricevuta)"; break;
                case 132: errore = "buffer overflow (fattura/ricevuta)"; break;
                case 140: errore = "Barcode troppol lungo"; break;
                case 996: errore = "stampante occupata per servicing"; break;
                case 997: errore = "carta esaurita stampa non completata"; break;
                case 998: errore = "carta esaurita stampa non completata"; break;
                case 999: errore = "chiave in assetto locale"; break;
            }
            // Sub-code 3 under main code 8 on a line that starts with "1030" is not treated as an
            // error; Risposta is cleared instead.
            if (comando.Substring(0, 4) == "1030" && errore1 == 8 && errore2 == 3) Risposta = string.Empty;
            else Risposta = "Errore - Comando : " + comando + " - " + errore1 + "/" + errore2 + " - " + errore;
        }
        /// <summary>
        /// Sends one command file through the OLIRT folder exchange and waits up to 20 seconds for
        /// the reply. The copy is named "Scontrino" plus the current time, with '/' and ':' turned
        /// into '-', inside the folder in header field 4. It returns true when a reply of at least
        /// three lines has "ESITO : OK." as its third line, and also returns true at once when
        /// swattesa is false.
        /// </summary>
        private static bool AttesaOlivetti(string[] parametricollegamento, string nomefile, bool swattesa = true)
        {
            // With the Italian culture the time reads dd-MM-yyyy HH-mm-ss, so two sends in the
            // same second get the same name and the second copy overwrites the first.
            string nomefileout = parametricollegamento[4] + "\\Scontrino" + DateTime.Now.ToString().Replace("/", "-").Replace(":", "-") + ".txt";
            File.Copy(nomefile, nomefileout, true);
            // The folder name must contain EE_IN, in any case, for the reply path to differ from
            // the command path.
            PercorsoOutOlivetti = nomefileout.ToUpper().Replace("EE_IN", "EE_OUT");
            bool controllo = false;
            DateTime datainiziale = DateTime.Now;
            string errore = "File risposta non trovato dopo 20 secondi di attesa ";
            if (swattesa)
            {
                // The loop polls without sleeping until the reply file appears or 20 seconds pass.
                while (DateTime.Now.Subtract(datainiziale).TotalSeconds < 20.0d)
                {
                    if (System.IO.File.Exists(PercorsoOutOlivetti))
                    {
                        try
                        {
                            string data;
                            using (StreamReader sr = new StreamReader(PercorsoOutOlivetti))
                            {
                                data = sr.ReadToEnd();
                            }
                            FileOutOlivetti = System.IO.File.ReadAllLines(PercorsoOutOlivetti);
                            controllo = true;
                            // A reply with fewer than three lines has no outcome line and counts
                            // as a failure.
                            if (FileOutOlivetti.Length < 3)
                            {
                                errore = "Errore - File risposta errato";
                                Risposta = "Errore - " + errore;
                                controllo = false;
                            }
                            else if (FileOutOlivetti[2] != "ESITO : OK.")
                            {
                                // ImpostaErroreOlivetti rereads the sent command file to quote the
                                // failing line.
                                ImpostaErroreOlivetti(FileOutOlivetti, nomefile);
                                errore = FileOutOlivetti[2];
                                controllo = false;
                            }
                            break;
                        }
                        catch (Exception exc)
                        {
                            // A read that throws is retried on the next pass, and its message is
                            // kept as the error text.
                            errore = exc.Message;
                        }
                    }
                }
            }
            else
            {
                controllo = true;
            }
            if (!controllo)
            {
                SwRt.WriteLine(errore);
                // Only the timeout sets Risposta here; the other failures have already set it or
                // are only logged.
                if (errore == "File risposta non trovato dopo 20 secondi di attesa ") Risposta = "Errore - " + errore;
            }
            return controllo;
        }

        /// <summary>
        /// Reads serial and model over the OWSRT web service. The request asks four things in
        /// order, and the reply's cmdIndex tells which answer each extraInfo holds: 0 the serial,
        /// kept only when none is known, and 1 to 3 the parts of the model. ActionResultCode "1000"
        /// means success, and only then are the request and reply files deleted, so they remain for
        /// diagnosis after an error.
        /// </summary>
        public static void LeggiMatricolaOlivettiWS(string[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<string>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <GETINFO_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>2</OPTYPE>");
            ListaComandiOlivettiWS.Add("      </GETINFO_RT>");
            ListaComandiOlivettiWS.Add("      <E_GETECRINFO>");
            ListaComandiOlivettiWS.Add("         <ATTRIBUTE>1</ATTRIBUTE>");
            ListaComandiOlivettiWS.Add("      </E_GETECRINFO>");
            ListaComandiOlivettiWS.Add("      <E_GETECRINFO>");
            ListaComandiOlivettiWS.Add("         <ATTRIBUTE>8</ATTRIBUTE>");
            ListaComandiOlivettiWS.Add("      </E_GETECRINFO>");
            ListaComandiOlivettiWS.Add("      <E_GETECRINFO>");
            ListaComandiOlivettiWS.Add("         <ATTRIBUTE>9</ATTRIBUTE>");
            ListaComandiOlivettiWS.Add("      </E_GETECRINFO>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("matricolaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "matricolaolivetti");
            XmlTextReader xtr = new XmlTextReader("matricolaolivetti.xml");
            string ActionResultCode = string.Empty;
            string ActionResultStr = string.Empty;
            string cmdIndex = string.Empty;
            while (xtr.Read())
            {
                switch (xtr.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xtr.Name == "ActionResultCode")
                        {
                            // Read() steps onto the element's text node, so Value is its content.
                            xtr.Read();
                            ActionResultCode = xtr.Value;
                        }
                        if (xtr.Name == "ActionResultStr")
                        {
                            xtr.Read();
                            ActionResultStr = xtr.Value;
                        }
                        if (xtr.Name == "cmdIndex")
                        {
                            xtr.Read();
                            cmdIndex = xtr.Value;
                        }
                        if (xtr.Name == "extraInfo")
                        {
                            xtr.Read();
                            if (cmdIndex == "0" && string.IsNullOrEmpty(Matricola)) Matricola = xtr.Value;
                            if (cmdIndex == "1") ModelloRT = xtr.Value;
                            // The second part is added after " R. " and the third after a plain
                            // space.
                            if (cmdIndex == "2") ModelloRT = ModelloRT + " R. " + xtr.Value;
                            if (cmdIndex == "3") ModelloRT = ModelloRT + " " + xtr.Value;
                        }
                        break;
                }
            }
            if (!string.IsNullOrEmpty(ActionResultCode) && ActionResultCode != "1000") ImpostaErroreOlivettiWs("Errore - Matricola - ", ActionResultStr, ActionResultCode);
            else
            {
                System.IO.File.Delete("matricolaolivetti.txt");
                xtr.Close();
                System.IO.File.Delete("matricolaolivetti.xml");
            }
        }

        /// <summary>
        /// Reads the closure number and date. The extraInfo of cmdIndex 0 gives, in its first four
        /// characters minus one, NrChiusura; that of cmdIndex 1 gives a day count subtracted from
        /// today. Example: "0125..." gives "0124", and an empty value gives "0000".
        /// </summary>
        public static void LeggiChiusuraOlivettiWS(string[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<string>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <GETINFO_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>6</OPTYPE>");
            ListaComandiOlivettiWS.Add("         <ATTRIBUTE>3</ATTRIBUTE>");
            ListaComandiOlivettiWS.Add("      </GETINFO_RT>");
            ListaComandiOlivettiWS.Add("      <GETINFO>");
            ListaComandiOlivettiWS.Add("         <ATTRIBUTE>11</ATTRIBUTE>");
            ListaComandiOlivettiWS.Add("      </GETINFO>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("chiusuraolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "chiusuraolivetti");
            XmlTextReader xtr = new XmlTextReader("chiusuraolivetti.xml");
            string ActionResultCode = string.Empty;
            string ActionResultStr = string.Empty;
            string cmdIndex = string.Empty;
            while (xtr.Read())
            {
                switch (xtr.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xtr.Name == "ActionResultCode")
                        {
                            xtr.Read();
                            ActionResultCode = xtr.Value;
                        }
                        if (xtr.Name == "ActionResultStr")
                        {
                            xtr.Read();
                            ActionResultStr = xtr.Value;
                        }
                        if (xtr.Name == "cmdIndex")
                        {
                            xtr.Read();
                            cmdIndex = xtr.Value;
                        }
                        if (xtr.Name == "extraInfo")
                        {
                            xtr.Read();
                            if (cmdIndex == "0")
                            {
                                if (!string.IsNullOrEmpty(xtr.Value) && !string.IsNullOrEmpty(xtr.Value.Trim())) NrChiusura = (Convert.ToInt32(xtr.Value.Substring(0, 4)) - 1).ToString("0000");
                                else NrChiusura = "0000";
                            }
                            if (cmdIndex == "1") DataChiusura = DateTime.Now.AddDays(Convert.ToInt32(xtr.Value) * -1);
                        }
                        break;
                }
            }
            if (!string.IsNullOrEmpty(ActionResultCode) && ActionResultCode != "1000") ImpostaErroreOlivettiWs("Errore - Matricola - ", ActionResultStr, ActionResultCode);
            else
            {
                System.IO.File.Delete("chiusuraolivetti.txt");
                xtr.Close();
                System.IO.File.Delete("chiusuraolivetti.xml");
            }
        }

        #endregion WS Custom

        #region Olivetti WS
        /// <summary>
        /// Reads the serial and the last document number over the web service. The extraInfo of
        /// cmdIndex 1 holds the closure in characters 0 to 3 and the receipt in characters 5 to 8.
        /// Example: "0124-0042" gives "0124" and "0042", and an empty value gives "0000" for both.
        /// </summary>
        public static void LeggiScontrinoOlivettiWS(String[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <GETINFO_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>2</OPTYPE>");
            ListaComandiOlivettiWS.Add("      </GETINFO_RT>");
            ListaComandiOlivettiWS.Add("      <GETINFO_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>6</OPTYPE>");
            ListaComandiOlivettiWS.Add("         <ATTRIBUTE>3</ATTRIBUTE>");
            ListaComandiOlivettiWS.Add("      </GETINFO_RT>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("scontrinoolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "scontrinoolivetti");
            XmlTextReader xmlreader = new XmlTextReader("scontrinoolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        // Read() moves onto the child text node, so Value holds the element's
                        // text, not bridator name.
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "cmdIndex") { xmlreader.Read(); ErroreComandoOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo")
                        {
                            xmlreader.Read();
                            if (ErroreComandoOlivettiWS == "0" && String.IsNullOrEmpty(Matricola)) Matricola = xmlreader.Value;
                            if (ErroreComandoOlivettiWS == "1")
                            {
                                if (!String.IsNullOrEmpty(xmlreader.Value) && !String.IsNullOrEmpty(xmlreader.Value.Trim()))
                                {
                                    NrChiusura = Convert.ToInt32(xmlreader.Value.Substring(0, 4)).ToString("0000");
                                    NrScontrino = Convert.ToInt32(xmlreader.Value.Substring(5, 4)).ToString("0000");
                                }
                                else
                                {
                                    NrChiusura = "0000";
                                    NrScontrino = "0000";
                                }
                            }
                        }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Nr. Scontrino - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete("scontrinoolivetti.txt");
                xmlreader.Close();
                File.Delete("scontrinoolivetti.xml");
            }
        }
        /// <summary>
        /// Sends a CANCEL_RT request with the given OPTYPE for the document described by
        /// NrChiusura, NrScontrino, DataScontrino and Matricola, and keeps the first extraInfo of
        /// cmdIndex 0 as EsitoOlivettiWS. Example: closure "0124" and receipt "0042" give DOCNUM
        /// "01240042".
        /// </summary>
        public static void LeggiVerificaAnnulloOlivettiWS(String[] parametricollegamento, String tipo)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <CANCEL_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>" + tipo + "</OPTYPE>");
            ListaComandiOlivettiWS.Add("         <TYPE>1</TYPE>");
            ListaComandiOlivettiWS.Add("         <SERIES></SERIES>");
            ListaComandiOlivettiWS.Add("         <DOCNUM>" + NrChiusura + NrScontrino + "</DOCNUM>");
            ListaComandiOlivettiWS.Add("         <DOCDATE>" + DataScontrino + "</DOCDATE>");
            ListaComandiOlivettiWS.Add("         <SERIALNUM_RT>" + Matricola + "</SERIALNUM_RT>");
            ListaComandiOlivettiWS.Add("      </CANCEL_RT>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("verificaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "verificaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("verificaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            // Cleared before parsing, so a reply without an outcome leaves it empty and Main takes
            // none of its branches.
            EsitoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "cmdIndex") { xmlreader.Read(); ErroreComandoOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo") { xmlreader.Read(); if (ErroreComandoOlivettiWS == "0" && String.IsNullOrEmpty(EsitoOlivettiWS)) EsitoOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Verifica annullo - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete("verificaolivetti.txt");
                xmlreader.Close();
                File.Delete("verificaolivetti.xml");
            }
        }
        /// <summary>
        /// The same check for a refund: an E_RETGOODS_RT request with OPTYPE 4, read into the same
        /// outcome field.
        /// </summary>
        public static void LeggiVerificaStornoOlivettiWS(String[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <E_RETGOODS_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>4</OPTYPE>");
            ListaComandiOlivettiWS.Add("         <DOCNUM>" + NrChiusura + NrScontrino + "</DOCNUM>");
            ListaComandiOlivettiWS.Add("         <DOCDATE>" + DataScontrino + "</DOCDATE>");
            ListaComandiOlivettiWS.Add("         <SERIES></SERIES>");
            ListaComandiOlivettiWS.Add("         <TYPE>1</TYPE>");
            ListaComandiOlivettiWS.Add("         <SERIALNUM_RT>" + Matricola + "</SERIALNUM_RT>");
            ListaComandiOlivettiWS.Add("      </E_RETGOODS_RT>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("verificaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "verificaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("verificaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            EsitoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "cmdIndex") { xmlreader.Read(); ErroreComandoOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo") { xmlreader.Read(); if (ErroreComandoOlivettiWS == "0" && String.IsNullOrEmpty(EsitoOlivettiWS)) EsitoOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Verifica annullo - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete("verificaolivetti.txt");
                xmlreader.Close();
                File.Delete("verificaolivetti.xml");
            }
        }
        /// <summary>
        /// Requests a journal print of one receipt: today as DATEFROM, DataScontrino as DATETO,
        /// closures 1 to 99, and NrScontrino as both ends of the receipt range. Only the result
        /// code of the reply is read.
        /// </summary>
        public static void CopiaScontrinoOlivettiWS(String[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<ElectronicJournalPrint>|");
            ListaComandiOlivettiWS.Add("   <EJPRINT>|");
            ListaComandiOlivettiWS.Add("      <TYPE>1</TYPE>|");
            ListaComandiOlivettiWS.Add("      <DATEFROM>" + DateTime.Now.Date.Day.ToString("00") + 
                              DateTime.Now.Date.Month.ToString("00") +
                              DateTime.Now.Date.Year.ToString("0000") + "</DATEFROM>|");
            ListaComandiOlivettiWS.Add("      <DATETO>" + DataScontrino + "</DATETO>|");
            ListaComandiOlivettiWS.Add("      <NZFROM>1</NZFROM>|");
            ListaComandiOlivettiWS.Add("      <NZTO>99</NZTO>|");
            ListaComandiOlivettiWS.Add("      <RECFROM>" + NrScontrino + "</RECFROM>|");
            ListaComandiOlivettiWS.Add("      <RECTO>" + NrScontrino + "</RECTO>|");
            ListaComandiOlivettiWS.Add("   </EJPRINT>|");
            ListaComandiOlivettiWS.Add("</ElectronicJournalPrint>");


            PiedeOlivettiWS("copiaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "copiaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("copiaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            EsitoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Copia scontrino - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete("copiaolivetti.txt");
                xmlreader.Close();
                File.Delete("copiaolivetti.xml");
            }
        }
        /// <summary>
        /// Queries the printer status. The last extraInfo in the reply is returned, with "10" and
        /// "11" reported as "1"; when there is none the result is "0".
        /// </summary>
        public static String CtrCartaOlivettiWS(String[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <GETPRNSTATUS/>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("cartaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "cartaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("cartaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string CartaOlivettiWS = "0";
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo") { xmlreader.Read(); CartaOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Matricola - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                if (CartaOlivettiWS == "10" || CartaOlivettiWS == "11" ) CartaOlivettiWS = "1";
                File.Delete("cartaolivetti.txt");
                xmlreader.Close();
                File.Delete("cartaolivetti.xml");
            }
            return CartaOlivettiWS;
        }
        /// <summary>
        /// Loads "&lt;name&gt;.txt" as XML, posts it to /oli_webservice.cgi and saves the parsed
        /// reply as "&lt;name&gt;.xml" for the caller to read. A failure while waiting for or
        /// parsing the reply sets Risposta and ends the process through ChiusuraRT. Errors while
        /// opening or writing the request stream are thrown to the caller.
        /// </summary>
        public static void EseguiWSOlivettiWS(String[] parametricollegamento, String comandiolivettiws)
        {
            XmlDocument messaggio = new XmlDocument();
            messaggio.Load(comandiolivettiws + ".txt");
            Byte[] request = Encoding.ASCII.GetBytes(messaggio.InnerXml);
            HttpWebRequest webrequest = WebRequest.Create("http://" + parametricollegamento[4] + "/oli_webservice.cgi") as HttpWebRequest;
            webrequest.Method = "POST";
            webrequest.ContentType = "text/xml";
            webrequest.Headers.Add("Accept-Charset", "utf-8");
            webrequest.ContentLength = request.Length;
            // This is process-wide. Every later HttpWebRequest also sends bridator body without waiting
            // for a 100-Continue reply.
            ServicePointManager.Expect100Continue = false;
            Stream loXmlRequest = webrequest.GetRequestStream();
            loXmlRequest.Write(request, 0, request.Length);
            loXmlRequest.Close();
            try
            {
                HttpWebResponse webresponse = webrequest.GetResponse() as HttpWebResponse;
                StreamReader loResponseStream = new System.IO.StreamReader(webresponse.GetResponseStream());
                String lcXmlResponse = loResponseStream.ReadToEnd();
                XmlDocument xmlrisp = new XmlDocument();
                xmlrisp.LoadXml(lcXmlResponse);
                xmlrisp.Save(comandiolivettiws + ".xml");
            }
            catch (Exception e)
            {
                Risposta = "Errore - " + e.Message;
                ChiusuraRT();
            }
        }
        /// <summary>
        /// Writes the current command list to "&lt;name&gt;.txt", one entry per line.
        /// </summary>
        static private void PiedeOlivettiWS(String comandiolivetti)
        {
            StreamWriter sw = new StreamWriter(comandiolivetti + ".txt");
            foreach (String s in ListaComandiOlivettiWS)
            {
                sw.WriteLine(s);
            }
            sw.Flush();
            sw.Close();
            sw.Dispose();
            System.GC.SuppressFinalize(sw);
        }
        /// <summary>
        /// Writes the payloads from index 1 on to "&lt;name&gt;.txt", so entry 0, which is the
        /// header in Main's arrays, is skipped. The file is then loaded as XML, so the payloads
        /// together must form one well-formed document.
        /// </summary>
        static private void EseguiComandiOlivettiWS(String[] parametri, String[] parametricollegamento, String comandiolivetti)
        {
            StreamWriter sw = new StreamWriter(comandiolivetti + ".txt");
            for (int x = 1; x < parametri.Length; x++)
            {
                sw.WriteLine(parametri[x]);
            }
            sw.Flush();
            sw.Close();
            sw.Dispose();
            System.GC.SuppressFinalize(sw);
            EseguiWSOlivettiWS(parametricollegamento, comandiolivetti);

            XmlTextReader xmlreader = new XmlTextReader(comandiolivetti + ".xml");
            xmlreader.XmlResolver = null;
            String ErroreOlivettiWS = String.Empty;
            String ErroreNomeOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Comandi - CMD - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete(comandiolivetti + ".txt");
                xmlreader.Close();
                File.Delete(comandiolivetti + ".xml");
            }
        }
        /// <summary>
        /// Example: text "T" and code "C" with the message "Errore - Comandi - CMD - " give "Errore
        /// - Comandi - CMD - T,C".
        /// </summary>
        static private void ImpostaErroreOlivettiWs(string messaggio, string errore, string nrerrore)
        {
            Risposta = messaggio + errore.Trim() + "," + nrerrore.Trim();
        }
        #endregion
        #region Epson WS

        /// <summary>
        /// Error text for EPSRT replies. The status is looked up in the table and replaces the code
        /// text; an unlisted status keeps the code text. Example: status "02" gives "Errore - WS -
        /// Controllare carta RT,02".
        /// </summary>
        static private void ImpostaErroreEpson(string messaggio, string errore, string nrerrore)
        {
            String NomeErrore = errore.Trim();
            switch (nrerrore)
            {
                case "02":
                    NomeErrore = "Controllare carta RT";
                    break;
                case "03":
                    NomeErrore = "RT offline";
                    break;
                case "07":
                    NomeErrore = "Errore di comunicazione";
                    break;
                case "08":
                    NomeErrore = "Tasto errato";
                    break;
                case "10":
                    NomeErrore = "Formato data errata";
                    break;
                case "11":
                    NomeErrore = "Comando con sequenza errata";
                    break;
                case "12":
                    NomeErrore = "Dati inesistenti";
                    break;
                case "13":
                    NomeErrore = "Valore errato";
                    break;
                case "14":
                    NomeErrore = "Manca matricola";
                    break;
                case "15":
                    NomeErrore = "PLU gia' esistente";
                    break;
                case "16":
                    NomeErrore = "Errore non previsto";
                    break;
                case "17":
                    NomeErrore = "Operazione non eseguibile adesso";
                    break;
                case "18":
                    NomeErrore = "Operazione non possibile";
                    break;
                case "19":
                    NomeErrore = "Comando Obsoleto";
                    break;
                case "20":
                    NomeErrore = "Superato valore massimo comando";
                    break;
                case "21":
                    NomeErrore = "Superato valore massimo";
                    break;
                case "22":
                    NomeErrore = "Comando non programmato";
                    break;
                case "23":
                    NomeErrore = "Superato limite massimo righi(1000)";
                    break;
                case "24":
                    NomeErrore = "Superato limite massico righi(1000)";
                    break;
                case "25":
                    NomeErrore = "Manca operatore";
                    break;
                case "26":
                    NomeErrore = "Prelievo valore massimo in cassa";
                    break;
                case "27":
                    NomeErrore = "Valore vendita maggiore valore massimo reparto";
                    break;
                case "28":
                    NomeErrore = "PC non connesso";
                    break;
                case "29":
                    NomeErrore = "Manca modulo";
                    break;
                case "30":
                    NomeErrore = "CheckSum errato";
                    break;
                case "34":
                    NomeErrore = "Manca attivazione";
                    break;
                case "35":
                    NomeErrore = "Problema di connessione";
                    break;
                case "37":
                    NomeErrore = "Rimuovere modulo";
                    break;
                case "38":
                    NomeErrore = "EFT-POS in errore";
                    break;
                case "39":
                    NomeErrore = "Documento gia' annullato";
                    break;
                case "40":
                    NomeErrore = "Documenti gia' reso";
                    break;
                case "41":
                    NomeErrore = "Documento di annullo : tipo non valido";
                    break;
                case "42":
                    NomeErrore = "Documento di annullo : tipo non valido";
                    break;
                case "01":
                case "04":
                case "05":
                case "06":
                case "31":
                case "32":
                case "33":
                case "36":
                    NomeErrore = "Non usato";
                    break;
            }
            Risposta = messaggio + NomeErrore.Trim() + "," + nrerrore.Trim();
        }
        /// <summary>
        /// Posts a SOAP file to /cgi-bin/fpmate.cgi on the host in header field 4, saves the reply
        /// to epson.xml and lets ModelEpson parse it. A failure while reading the reply sets
        /// Risposta and ends the run through ChiusuraRT.
        /// </summary>
        static public XmlDocument EseguiWSEpson(String[] parametricollegamento, String comandiepson, String modello)
        {
            XmlDocument messaggio = new XmlDocument();
            messaggio.Load(comandiepson);
            Byte[] request = Encoding.ASCII.GetBytes(messaggio.InnerXml);
            HttpWebRequest webrequest = WebRequest.Create("http://" + parametricollegamento[4] + "/cgi-bin/fpmate.cgi?devid=local_printer&timeout=10000") as HttpWebRequest;
            webrequest.Method = "POST";
            webrequest.ContentType = "text/xml";
            webrequest.Headers.Add("Accept-Charset", "utf-8");
            webrequest.ContentLength = request.Length;
            Stream loXmlRequest = webrequest.GetRequestStream();
            loXmlRequest.Write(request, 0, request.Length);
            loXmlRequest.Close();
            try
            {
                HttpWebResponse webresponse = webrequest.GetResponse() as HttpWebResponse;
                StreamReader loResponseStream = new System.IO.StreamReader(webresponse.GetResponseStream());
                String lcXmlResponse = loResponseStream.ReadToEnd();
                XmlDocument xmlrisp = new XmlDocument();
                xmlrisp.LoadXml(lcXmlResponse);
                xmlrisp.Save("epson.xml");
                ModelEpson(modello);
                return xmlrisp;
            }
            catch (Exception e)
            {
                Risposta = "Errore - " + e.Message;
                ChiusuraRT();
                return null;
            }
        }
        /// <summary>
        /// Deserializes epson.xml into the envelope named by modello. A reply whose success is not
        /// "true" is turned into an error and ends the run. An unknown modello deserializes
        /// nothing.
        /// </summary>
        static private void ModelEpson(String modello)
        {
            FileStream fStream = new FileStream("epson.xml", System.IO.FileMode.Open);
            XmlTextReader xmlReader = new XmlTextReader(fStream);
            xmlReader.XmlResolver = null;
            XmlSerializer serializer = null;
            switch (modello)
            {
                case "IO":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandIO.Envelope));
                    CommandIO = (RegistratoriCassaRT.CommandIO.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandIO.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandIO.Items[0].response.code, CommandIO.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
                case "queryPrinterStatus":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandqueryPrinterStatus.Envelope));
                    CommandqueryPrinterStatus = (RegistratoriCassaRT.CommandqueryPrinterStatus.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandqueryPrinterStatus.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandqueryPrinterStatus.Items[0].response.code, CommandqueryPrinterStatus.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
                case "CG":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandCG.Envelope));
                    CommandCG = (RegistratoriCassaRT.CommandCG.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandCG.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandCG.Items[0].response.code, CommandCG.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
                case "Void":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandVoid.Envelope));
                    CommandVoid = (RegistratoriCassaRT.CommandVoid.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandVoid.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandVoid.Items[0].response.code, CommandVoid.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
            }
            fStream.Close();
            xmlReader.Close();
        }
        static public void EseguiComandiEpson(String[] parametricollegamento, String modello)
        {
            // Posts scontrino.txt as it stands; the parsed reply is left in the envelope field
            // that matches modello.
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrino.txt", modello);
        }
        /// <summary>
        /// Reads serial and model with three requests. directIO 3217 returns a data string; when no
        /// serial is known, it is built from characters 10-11, the rtType of a status query,
        /// characters 8-9 and characters 2-7. Characters 8-9 also pick the model name, with
        /// unlisted codes leaving ModelloRT as it was, and directIO 1074 adds the release.
        /// </summary>
        public static void LeggiMatricolaEpson(String[] parametricollegamento)
        {
            //Legge la matricola e il modello RT
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"3217\" data =\"01\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument xmlrispEpson = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            string stringaepson = CommandIO.Items[0].response.addInfo[0].responseData;
            if (String.IsNullOrEmpty(Matricola))
            {
                ListaComandiEpson = new ObservableCollection<String>();
                TestataEpson();
                ListaComandiEpson.Add("<printerCommand>");
                ListaComandiEpson.Add("<queryPrinterStatus operator=\"1\" statusType =\"1\"/>");
                ListaComandiEpson.Add("</printerCommand>");
                PiedeEpson();
                xmlrispEpson = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "queryPrinterStatus");
                Matricola = stringaepson.Substring(10, 2);
                Matricola += CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtType;
                Matricola += stringaepson.Substring(8, 2);
                // Example: "00123456XY99" with rtType "M" gives "99" + "M" + "XY" + "123456" =
                // "99MXY123456".
                Matricola += stringaepson.Substring(2, 6);
            }
            switch (stringaepson.Substring(8, 2))
            {
                case "EM":
                    ModelloRT = "FP-90 II";
                    break;
                case "EO":
                    ModelloRT = "FP-81";
                    break;
                case "ER":
                    ModelloRT = "FP-H6000";
                    break;
                case "EX":
                    ModelloRT = "FP-81II";
                    break;
                case "EY":
                    ModelloRT = "FP-90III";
                    break;
                case "EA":
                    ModelloRT = "RT Server";
                    break;
                case "EB":
                    ModelloRT = "FP-81II RT NATIVO";
                    break;
                case "EC":
                    ModelloRT = "FP-90III RT NATIVO";
                    break;
            }
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"1074\" data =\"01\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            xmlrispEpson = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            // The release is characters 2 to 6 of the 1074 data, added after " Rel.  ".
            ModelloRT = ModelloRT + " Rel.  " + CommandIO.Items[0].response.addInfo[0].responseData.Substring(2, 5);
        }
        /// <summary>
        /// directIO 4201; returns the first six characters of the reply data.
        /// </summary>
        public static String DataEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"4201\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            return CommandIO.Items[0].response.addInfo[0].responseData.Substring(0, 6);
        }
        /// <summary>
        /// directIO 2052; the closure is the four characters at offset 14 of the reply data.
        /// </summary>
        public static String UltChiusuraEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"2052\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            return CommandIO.Items[0].response.addInfo[0].responseData.Substring(14, 4);
        }
        /// <summary>
        /// directIO 1070 with data 01; the counter is the four characters at offset 2.
        /// </summary>
        public static String UltScontrinoEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"1070\" data=\"01\" />");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            return CommandIO.Items[0].response.addInfo[0].responseData.Substring(2, 4);
        }
        /// <summary>
        /// Prints a duplicate of the last receipt; a failure ends the run inside ModelEpson.
        /// </summary>
        public static void RistampaScontrinoEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<printDuplicateReceipt operator=\"\" />");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
        }

        /// <summary>
        /// directIO 1074, the same request the model reading uses for the release. Character 12
        /// equal to "2" gives "1", and anything else gives "0".
        /// </summary>
        public static String CtrCartaEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"1074\" data =\"01\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            string carta = "0";
            if (CommandIO.Items[0].response.addInfo[0].responseData.Substring(12, 1) == "2") carta = "1";
            return carta;
        }
        /// <summary>
        /// Posts Scontrino.txt, parses the reply as a void and reads the receipt and closure
        /// numbers from it. It returns null in every case.
        /// </summary>
        public static object VoidEpson(String[] parametricollegamento)
        {
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "Scontrino.txt", "Void");
            if (loDocument != null)
            {
                NrScontrino = CommandVoid.Items[0].response.addInfo[0].fiscalReceiptNumber;
                NrChiusura = CommandVoid.Items[0].response.addInfo[0].zRepNumber;
            }
            return null;
        }
        /// <summary>
        /// Opens a SOAP envelope by appending to the list, so the caller must create a new list
        /// first.
        /// </summary>
        static private void TestataEpson()
        {
            ListaComandiEpson.Add("<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\">");
            ListaComandiEpson.Add("<s:Body>");
        }

        /// <summary>
        /// Closes the envelope and writes the list to scontrinoepson.txt, the file the query
        /// helpers then post.
        /// </summary>
        static private void PiedeEpson()
        {
            ListaComandiEpson.Add("</s:Body>");
            ListaComandiEpson.Add("</s:Envelope>");
            StreamWriter sw = new StreamWriter("scontrinoepson.txt");
            foreach (String s in ListaComandiEpson)
            {
                sw.WriteLine(s);
            }
            sw.Flush();
            sw.Close();
            sw.Dispose();
            System.GC.SuppressFinalize(sw);
        }
        #endregion
        #region Comandi Hydra
        /// <summary>
        /// Takes the error number and description from the library's last reply status. With
        /// swesito the text becomes Risposta; otherwise it is only written to rt.txt.
        /// </summary>
        private static void ImpostaErroreHyd(string messaggio, string errore, bool swesito)
        {
            string nroerr;
            string descerr;
            string errpostazione;
            nroerr = HYDRT._Pstatus.reply.ErrorNumber;
            descerr = HYDRT._Pstatus.reply.ErrorDescription;
            errpostazione = HYDRT._Pstatus.reply.ErrorPostAction;
            if (swesito)
                Risposta = messaggio + " - " + nroerr.Trim() + "-" + descerr.Trim();
            else
                SwRt.WriteLine(messaggio + " - " + nroerr.Trim() + "-" + descerr.Trim());
        }
        /// <summary>
        /// Creates the library object for the host and port in header fields 4 and 5, over UDP when
        /// field 6 is "UDP" and TCP otherwise. On success the serial is taken from the library,
        /// replacing any serial from the header.
        /// </summary>
        private static void CollegamentoHydRT(String[] parametricollegamento)
        {
            Risposta = String.Empty;
            HYDRT = new SF20_NETc.SF20_NETc();
            if (parametricollegamento[6] == "UDP")
                HYDRT.Dest = SF20_NETc.SF20_NETc.PortTypeEnum.ETH_UDP;
            else
                HYDRT.Dest = SF20_NETc.SF20_NETc.PortTypeEnum.ETH_TCP;
            HYDRT.TCPAddress = parametricollegamento[4];
            HYDRT.TCPPort = Convert.ToInt32(parametricollegamento[5]);
            bool bb;
            String NomeErrore;
            bb = HYDRT.InitCommunication(out NomeErrore);
            if (!bb)
                ImpostaErroreHyd("Errore - APERTURA : ", NomeErrore, true);
            else Matricola = HYDRT.Serial_Number_Info;
        }
        /// <summary>
        /// When the library reports a bad state, the first of paper out, open door or disconnected
        /// display that applies replaces Risposta; other states keep the error set before.
        /// </summary>
        private static void StatoRTHydra()
        {
            string statort = string.Empty;
            if (HYDRT.Stato_NonOK_Info)
            {
                if (HYDRT.Fine_Carta_Info) statort = "Fine carta";
                else if (HYDRT.Sportello_Aperto_Info) statort = "Sportello aperto";
                else if (HYDRT.Display_Disconnesso_Info) statort = "Display disconnesso";
            }
            if (!string.IsNullOrEmpty(statort)) Risposta = "Errore stato stampante :" + statort;
        }
        #endregion

        /// <summary>
        /// SOAP lines of the current EPSRT request, rebuilt by each helper.
        /// </summary>
        public static ObservableCollection<string> ListaComandiEpson = new ObservableCollection<string>();

        /// <summary>
        /// XML lines of the current OWSRT request, rebuilt by each helper and written out by
        /// PiedeOlivettiWS.
        /// </summary>
        public static ObservableCollection<string> ListaComandiOlivettiWS = new ObservableCollection<string>
        {
        };

        /// <summary>
        /// Builds the DITRT error text. With a description, the part before the colon, such as
        /// "ERRORE 4/7", selects a longer text from the table, and an unlisted prefix keeps the
        /// register's own wording. Without a description, the number is a WEC code from 1 to 5.
        /// </summary>
        private static void ImpostaErroreDitron(string funzione, int errore, string descrizioneerrore)
        {
            if (!string.IsNullOrEmpty(descrizioneerrore))
            {
                int posdue = descrizioneerrore.IndexOf(":");
                if (posdue > 0)
                {
                    // Length posdue - 1 drops the character just before the colon as well as the
                    // colon itself, so it expects a separator before the colon. Example: "ERRORE
                    // 0/1 : ..." has bridator colon at index 11, so Substring(0, 10) gives "ERRORE
                    // 0/1".
                    string ErroreDitron = descrizioneerrore.Substring(0, posdue - 1).Trim();

                    switch (ErroreDitron)
                    {
                        case "ERRORE 0/1":
                            descrizioneerrore = ErroreDitron + "-DRIVER NON APERTO";
                            break;
                        case "ERRORE 0/2":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI INIZIALIZZAZIONE";
                            break;
                        case "ERRORE 0/3":
                            descrizioneerrore = ErroreDitron + "-SESSIONE DI PROGRAMMAZIONE IN CORSO";
                            break;
                        case "ERRORE 0/4":
                            descrizioneerrore = ErroreDitron + "-IMPOSSIBILE LEGGERE LA CONFIGURAZIONE DELL'ECR";
                            break;
                        case "ERRORE 0/5":
                            descrizioneerrore = ErroreDitron + "-VERSIONE ECR NON SUPPORTATA";
                            break;
                        case "ERRORE 0/6":
                            descrizioneerrore = ErroreDitron + "-L'ECR NON E' IN IDLE";
                            break;
                        case "ERRORE 0/7":
                            descrizioneerrore = ErroreDitron + "-SESSIONE DI PROGRAMMAZIONE NON APERTA";
                            break;
                        case "ERRORE 0/8":
                            descrizioneerrore = ErroreDitron + "-L'ECR NON SI TROVA IN ASSETTO REG";
                            break;
                        case "ERRORE 0/9":
                            descrizioneerrore = ErroreDitron + "-SCHEDA DI ESPANSIONE MEMORIA NON INIZIALIZZATA";
                            break;
                        case "ERRORE 0/10":
                            descrizioneerrore = ErroreDitron + "-LINA BATCH NON VALIDA";
                            break;
                        case "ERRORE 0/11":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN APERTURA DEL FILE";
                            break;
                        case "ERRORE 0/12":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN APERTURA DEL FILE DEGLI ERRORI";
                            break;
                        case "ERRORE 0/13":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN APERTURA DEL FILE DI LOG";
                            break;
                        case "ERRORE 0/14":
                            descrizioneerrore = ErroreDitron + "-ERRORI DURANTE L'ESECUZIONE DEL BATCH";
                            break;
                        case "ERRORE 0/15":
                            descrizioneerrore = ErroreDitron + "-TRANSAZIONE NON APERTA";
                            break;
                        case "ERRORE 0/16":
                            descrizioneerrore = ErroreDitron + "-ERRORI DURANTE L'ESECUZIONE";
                            break;
                        case "ERRORE 0/17":
                            descrizioneerrore = ErroreDitron + "-DRIVER NON TROVATO";
                            break;
                        case "ERRORE 0/18":
                            descrizioneerrore = ErroreDitron + "-DRIVER GIA' APERTO";
                            break;
                        case "ERRORE 0/19":
                            descrizioneerrore = ErroreDitron + "-DRIVER OCCUPATO";
                            break;
                        case "ERRORE 0/20":
                            descrizioneerrore = ErroreDitron + "-PORTA LOGICA NON DEFINITA";
                            break;
                        case "ERRORE 0/21":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN PROPERTY-SET";
                            break;
                        case "ERRORE 0/22":
                            descrizioneerrore = ErroreDitron + "-PARAMETRI NON VALIDI IN OPEN";
                            break;
                        case "ERRORE 0/23":
                            descrizioneerrore = ErroreDitron + "-PROPRIETA' NON VALIDA";
                            break;
                        case "ERRORE 0/24":
                            descrizioneerrore = ErroreDitron + "-IMPOSSIBILE LEGGERE LA PROPRIETA'' RICHIESTA";
                            break;
                        case "ERRORE 0/25":
                            descrizioneerrore = ErroreDitron + "-ERRORE CHIP-CARD";
                            break;
                        case "ERRORE 0/26":
                            descrizioneerrore = ErroreDitron + "-CHIP-CARD NON VERGINE";
                            break;
                        case "ERRORE 0/27":
                            descrizioneerrore = ErroreDitron + "-NESSUN ECR SELEZIONATO";
                            break;
                        case "ERRORE 0/28":
                            descrizioneerrore = ErroreDitron + "-TIME-OUT CONNESSIONE";
                            break;
                        case "ERRORE 0/29":
                            descrizioneerrore = ErroreDitron + "-ERRORE MODEM";
                            break;
                        case "ERRORE 0/30":
                            descrizioneerrore = ErroreDitron + "-BROADCAST ERROR";
                            break;
                        case "ERRORE 0/31":
                            descrizioneerrore = ErroreDitron + "-ERRORE INTERNO : STRINGA ECR TROPPO LUNGA";
                            break;
                        case "ERRORE 0/32":
                            descrizioneerrore = ErroreDitron + "-L'ECR E' IN ATTESA DI CONFERMA";
                            break;
                        case "ERRORE 0/33":
                            descrizioneerrore = ErroreDitron + "-MEMORIA ESAURITA";
                            break;                         
                        case "ERRORE 0/42":
                            descrizioneerrore = ErroreDitron + "-IMPOSSIBILE LEGGERE STATO ESTESO";
                            break;
                        case "ERRORE 1/0":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI SINTASSI";
                            break;
                        case "ERRORE 1/1":
                            descrizioneerrore = ErroreDitron + "-INSTRUZIONE NON TROVATA";
                            break;
                        case "ERRORE 1/2":
                            descrizioneerrore = ErroreDitron + "-ISTRUZIONE NON UNIVOCA";
                            break;
                        case "ERRORE 1/3":
                            descrizioneerrore = ErroreDitron + "-ISTRUZIONE ILLEGALE";
                            break;
                        case "ERRORE 1/4":
                            descrizioneerrore = ErroreDitron + "-OPERANDO NON TROVATO";
                            break;
                        case "ERRORE 1/5":
                            descrizioneerrore = ErroreDitron + "-OPERANDO NON UNIVOCO";
                            break;
                        case "ERRORE 1/6":
                            descrizioneerrore = ErroreDitron + "-OPERANDO ILLEGALE";
                            break;
                        case "ERRORE 1/7":
                            descrizioneerrore = ErroreDitron + "-COSTANTE NON TROVATA";
                            break;
                        case "ERRORE 1/8":
                            descrizioneerrore = ErroreDitron + "-VALORE ALFABETICO NON VALIDO";
                            break;
                        case "ERRORE 1/9":
                            descrizioneerrore = ErroreDitron + "-VALORE ILLEGALE";
                            break;
                        case "ERRORE 1/10":
                            descrizioneerrore = ErroreDitron + "-MANCA OPERANDO OBBLIGATORIO";
                            break;
                        case "ERRORE 1/11":
                            descrizioneerrore = ErroreDitron + "-FINE LINEA IMPREVISTO";
                            break;  
                        case "ERRORE 1/12":
                            descrizioneerrore = ErroreDitron + "-ISTRUZIONE NON SUPPORTATA";
                            break;
                        case "ERRORE 1/13":
                            descrizioneerrore = ErroreDitron + "-MANCA REPARTO O ARTICOLO";
                            break;
                        case "ERRORE 1/14":
                            descrizioneerrore = ErroreDitron + "-NUMERO REPARTO ILLEGALE";
                            break;
                        case "ERRORE 1/15":
                            descrizioneerrore = ErroreDitron + "-NUMERO FILE ECR NON AMMESSO";
                            break;
                        case "ERRORE 1/16":
                            descrizioneerrore = ErroreDitron + "-FILE NON SUPPORTATO DALL''ECR";
                            break;
                        case "ERRORE 1/17":
                            descrizioneerrore = ErroreDitron + "-L'ECR NON SUPPORTA I GRUPPI";
                            break;
                        case "ERRORE 1/18":
                            descrizioneerrore = ErroreDitron + "-LINEA SORGENTE TROPPO LUNGA";
                            break;
                        case "ERRORE 1/19":
                            descrizioneerrore = ErroreDitron + "-NUMERO ECR ILLEGALE";
                            break;
                        case "ERRORE 1/20":
                            descrizioneerrore = ErroreDitron + "-NUMERO OPERATORE ILLEGALE";
                            break;
                        case "ERRORE 1/21":
                            descrizioneerrore = ErroreDitron + "-REPORT NON SUPPORTATO";
                            break;
                        case "ERRORE 1/22":
                            descrizioneerrore = ErroreDitron + "-NUMERO MODIFICATORE ILLEGALE";
                            break;
                        case "ERRORE 1/23":
                            descrizioneerrore = ErroreDitron + "-FILE VALUTE NON SUPPORTATO";
                            break;
                        case "ERRORE 1/24":
                            descrizioneerrore = ErroreDitron + "-GRAFICA PROGRAMMABILE NON DISPONIBILE";
                            break;
                        case "ERRORE 1/25":
                            descrizioneerrore = ErroreDitron + "-GRAFICA BARCODE OVERFLOW";
                            break;
                        case "ERRORE 1/26":
                            descrizioneerrore = ErroreDitron + "-GENERAZIONE BARCODE ERRATA";
                            break;
                        case "ERRORE 1/27":
                            descrizioneerrore = ErroreDitron + "-NESSUN TELEFONO VERIFICATO";
                            break;
                        case "ERRORE 4/0":
                            descrizioneerrore = ErroreDitron + "-L''ECR SEGNALA ERRORE CRITICO ' (FINE CARTA/TESTA SOLLEVATA)";
                            break;
                        case "ERRORE 4/3":
                            descrizioneerrore = ErroreDitron + "-SCONTRINO ANNULLATO";
                            break;
                        case "ERRORE 4/4":
                            descrizioneerrore = ErroreDitron + "-CHIAVE MACCHINA NON RICONOSCIUTA";
                            break;
                        case "ERRORE 4/5":
                            descrizioneerrore = ErroreDitron + "-OVERFLOW SU TRANSAZIONE";
                            break;
                        case "ERRORE 4/6":
                            descrizioneerrore = ErroreDitron + "-ERRORE VERSIONE EPROM";
                            break;
                        case "ERRORE 4/7":
                            descrizioneerrore = ErroreDitron + "-FUNZIONE NON AMMESSA";
                            break;
                        case "ERRORE 4/8":
                            descrizioneerrore = ErroreDitron + "-CODICE ARTICOLO NON TROVATO OPPURE NON PROGRAMMATO";
                            break;
                        case "ERRORE 4/9":
                            descrizioneerrore = ErroreDitron + "-MANCA RESTO";
                            break;
                        case "ERRORE 4/10":
                            descrizioneerrore = ErroreDitron + "-SLIP SPENTA";
                            break;
                        case "ERRORE 4/11":
                            descrizioneerrore = ErroreDitron + "-EFFETTUARE PRELIEVO DI CASSA";
                            break;
                        case "ERRORE 4/12":
                            descrizioneerrore = ErroreDitron + "-OVERFLOW MEMORIA FISCALE (ERRORE BLOCCANTE)";
                            break;
                        case "ERRORE 4/13":
                            descrizioneerrore = ErroreDitron + "-MEMORIA FISCALE GUASTA ( ERRORE BLOCCANTE)";
                            break;
                        case "ERRORE 4/14":
                            descrizioneerrore = ErroreDitron + "-CLIENTE NON TROVATO";
                            break;
                        case "ERRORE 4/15":
                            descrizioneerrore = ErroreDitron + "-MEMORIA FISCALE ASSENTE (ERRORE BLOCCANTE)";
                            break;
                        case "ERRORE 4/16":
                            descrizioneerrore = ErroreDitron + "-TOTALE IN NEGATIVO";
                            break;
                        case "ERRORE 4/18":
                            descrizioneerrore = ErroreDitron + "-MEMORIA FISCALE ESAURITA";
                            break;
                        case "ERRORE 4/19":
                            descrizioneerrore = ErroreDitron + "-DATI FISCALI ALTERATI";
                            break;
                        case "ERRORE 4/20":
                            descrizioneerrore = ErroreDitron + "-FINIRE SCONTRINO";
                            break;
                        case "ERRORE 4/21":
                            descrizioneerrore = ErroreDitron + "-TENSIONE BASSA ALLA STAMPANTE (SOTTO I 20 V)";
                            break;
                        case "ERRORE 4/22":
                            descrizioneerrore = ErroreDitron + "-FINE CARTA SCONTRINO";
                            break;
                        case "ERRORE 4/24":
                            descrizioneerrore = ErroreDitron + "-MOVIMENTO CONTABILE NON AMMESSO";
                            break;
                        case "ERRORE 4/25":
                            descrizioneerrore = ErroreDitron + "-CODICE VALUTA INESISTENTE";
                            break;
                        case "ERRORE 4/26":
                            descrizioneerrore = ErroreDitron + "-CODICE PLU FUORI RANGE";
                            break;
                        case "ERRORE 4/27":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI COLLEGAMENTO VERSO HOST IN ACCESSO A UN PLU ESTERNO";
                            break;
                        case "ERRORE 4/28":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI SCRITTURA IN MEMORIA FISCALE (ERRORE BLOCCANTE)";
                            break;
                        case "ERRORE 4/29":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI LETTURA IN MEMORIA FISCALE (ERRORE BLOCCANTE)";
                            break;
                        case "ERRORE 4/30":
                            descrizioneerrore = ErroreDitron + "-INTERFACCIA SERIALE ASSENTE";
                            break;
                        case "ERRORE 4/31":
                            descrizioneerrore = ErroreDitron + "-NON AMMESSO SE NON DOPO AZZERAMENTO FISCALE";
                            break;
                        case "ERRORE 4/32":
                            descrizioneerrore = ErroreDitron + "-EFFETTUATI TROPPI RIPRISTINI (ERRORE BLOCCANTE)";
                            break;
                        case "ERRORE 4/33":
                            descrizioneerrore = ErroreDitron + "-DATA INFERIORE ALL’ULTIMA DATA IN MEMORIA FISCALE";
                            break;
                        case "ERRORE 4/34":
                            descrizioneerrore = ErroreDitron + "-RECORDS DI INTESTAZIONE ESAURITE IN MEMO RIA FISCALE";
                            break;
                        case "ERRORE 4/35":
                            descrizioneerrore = ErroreDitron + "-SLIP PRINTER NON PRESENTE";
                            break;
                        case "ERRORE 4/36":
                            descrizioneerrore = ErroreDitron + "-MANCANZA CARTA NELLA SLIP PRINTER";
                            break;
                        case "ERRORE 4/37":
                            descrizioneerrore = ErroreDitron + "-FINE DEL MODULO NELLA SLIP PRINTER";
                            break;
                        case "ERRORE 4/39":
                            descrizioneerrore = ErroreDitron + "-FUNZIONE NON AMMESSA IN TRAINING";
                            break;
                        case "ERRORE 4/40":
                            descrizioneerrore = ErroreDitron + "-SUPERAMENTO DELLA MASSIMA CAPACITA GIORNALIERA (FARE AZZERAMENTO)";
                            break;
                        case "ERRORE 4/42":
                            descrizioneerrore = ErroreDitron + "-ERRORE OBBLIGO OPERATORE";
                            break;
                        case "ERRORE 4/43":
                            descrizioneerrore = ErroreDitron + "-LEVA TESTA DI STAMPA SOLLEVATA O TEMPERATURA TESTA ELEVATA";
                            break;
                        case "ERRORE 4/44":
                            descrizioneerrore = ErroreDitron + "-DISALLINEAMENTO DATI TRA MEMORIA FISCALE E RAM (ERRORE BLOCCANTE)";
                            break;
                        case "ERRORE 4/45":
                            descrizioneerrore = ErroreDitron + "-OBBLIGO INSERIRE IMPORTO IN CHIUSURA";
                            break;
                        case "ERRORE 4/46":
                            descrizioneerrore = ErroreDitron + "-ERRORE OBBLIGO SUBTOTALE";
                            break;
                        case "ERRORE 4/47":
                            descrizioneerrore = ErroreDitron + "-ERRORE MODEM";
                            break;
                        case "ERRORE 4/48":
                            descrizioneerrore = ErroreDitron + "-TAGLIERINA BLOCCATA";
                            break;
                        case "ERRORE 4/49":
                            descrizioneerrore = ErroreDitron + "-CHIP CARD NON VALIDA";
                            break;
                        case "ERRORE 4/50":
                            descrizioneerrore = ErroreDitron + "-ERRORE SCRITTURA CHIP CARD O CODICE POS NON PROGRAMMATO";
                            break;
                        case "ERRORE 4/51":
                            descrizioneerrore = ErroreDitron + "-GESTIONE AVVISO CHIUSURA";
                            break;
                        case "ERRORE 4/52":
                            descrizioneerrore = ErroreDitron + "-SUB TENDER NON ABILITATO";
                            break;
                        case "ERRORE 4/53":
                            descrizioneerrore = ErroreDitron + "-LOGO IN MEMORIA FISCALE DIVERSO DA LOGO IN EPROM";
                            break;
                        case "ERRORE 4/56":
                            descrizioneerrore = ErroreDitron + "-ERRORE SCHEDA ESPANSIONE DI MEMORIA ASSENTE";
                            break;
                        case "ERRORE 4/57":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI LETTURA/SCRITTURA SU SCHEDA DI ESPANSIONE";
                            break;
                        case "ERRORE 4/58":
                            descrizioneerrore = ErroreDitron + "-ERRORE GENERICO SU SCHEDA DI ESPANSIONE";
                            break;
                        case "ERRORE 4/59":
                            descrizioneerrore = ErroreDitron + "-OFFERTA NON TROVATA O NON VALIDA";
                            break;
                        case "ERRORE 4/60":
                            descrizioneerrore = ErroreDitron + "-TROPPE OFFERTE IN TRANSAZIONE";
                            break;
                        case "ERRORE 4/61":
                            descrizioneerrore = ErroreDitron + "-ERRORE CHIP-CARD SCADUTA";
                            break;
                        case "ERRORE 4/62":
                            descrizioneerrore = ErroreDitron + "-ERRORE EFT-POS : ABORT O ERRORE DI LETTURA/SCRITTURA";
                            break;
                        case "ERRORE 4/63":
                            descrizioneerrore = ErroreDitron + "-ERRORE EFT-POS : OPERAZIONE NON APPROVATA";
                            break;
                        case "ERRORE 4/66":
                            descrizioneerrore = ErroreDitron + "-ERRORE OBBLIGO DI ATTIVARE L’EURO";
                            break;
                        case "ERRORE 4/67":
                            descrizioneerrore = ErroreDitron + "-ERRORE FILE TICKETS IN ESAURIMENTO";
                            break;
                        case "ERRORE 4/68":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI CHIP-CARD BLOCCATA (IN LISTA NERA)";
                            break;
                        case "ERRORE 4/83":
                            descrizioneerrore = ErroreDitron + "-GUASTO O APPARTENETE ALTRA MACCHINA";
                            break;
                        case "ERRORE 4/84":
                            descrizioneerrore = ErroreDitron + "-IL DISPOSITIVO GIORNALE ELETTRONICO NON E INSERITO ALL’ACCENSIONE";
                            break;
                        case "ERRORE 4/85":
                            descrizioneerrore = ErroreDitron + "-CONTROLLARE SE DGFE E INIZIALIZZATO";
                            break;
                        case "ERRORE 4/86":
                            descrizioneerrore = ErroreDitron + "-DGFE E SATURO";
                            break;
                        case "ERRORE 4/251":
                            descrizioneerrore = ErroreDitron + "-IMPOSTAZIONE NON CORRETTA";
                            break;
                        case "ERRORE 4/253":
                            descrizioneerrore = ErroreDitron + "-ERRORE OROLOGIO";
                            break;
                        case "ERRORE 8/0":
                            descrizioneerrore = ErroreDitron + "-DATA-ERROR GENERICO";
                            break;
                        case "ERRORE 8/1":
                            descrizioneerrore = ErroreDitron + "-IL COMANDO RICHIESTO NON PUO' ESSERE ESEGUITO PERCHÉ È GIÀ INIZIATA TRANSAZIONE DA TASTIERA";
                            break;
                        case "ERRORE 8/2":
                            descrizioneerrore = ErroreDitron + "-IL MESSAGGIO INVIATO E' FUORI-SEQUENZA   (ES. IL PC INVIA DATI PLU SENZA RICHIESTA DA ECR)";
                            break;
                        case "ERRORE 8/3":
                            descrizioneerrore = ErroreDitron + "-NON E' ABILITATA LA EMULAZIONE TASTIERA";
                            break;
                        case "ERRORE 8/4":
                            descrizioneerrore = ErroreDitron + "-L'ECR E' IN CHIAVE OFF";
                            break;
                        case "ERRORE 8/5":
                            descrizioneerrore = ErroreDitron + "-CONFIGURAZIONE NON AMMESSA / COMANDO 'O' NON AMMESSO ";
                            break;
                        case "ERRORE 8/6":
                            descrizioneerrore = ErroreDitron + "-IMPOSSIBILE ATTIVARE STATO DI STAND-BY";
                            break;
                        case "ERRORE 8/7":
                            descrizioneerrore = ErroreDitron + "-IMPOSSIBILE ESEGUIRE COMANDO (A) PERCHÉ L'ECR È IN ERRORE CRITICO (ES. TESTA SOLLEVATA)";
                            break;
                        case "ERRORE 8/10":
                            descrizioneerrore = ErroreDitron + "-COMANDO START PRINT NON FISCALE IMPOSSIBILE (NOT IDLE)";
                            break;
                        case "ERRORE 8/11":
                            descrizioneerrore = ErroreDitron + "-COMANDO PRINT NON FISCALE IMPOSSIBILE       (NOT OPEN)";
                            break;
                        case "ERRORE 8/12":
                            descrizioneerrore = ErroreDitron + "-NON ESEGUIBILE PERCHÉ  È APERTA SESSIONE PRINT NON FISCALE ";
                            break;
                        case "ERRORE 16/0":
                            descrizioneerrore = ErroreDitron + "-IMPOSTAZIONE NON CORRETTA";
                            break;
                        case "ERRORE 16/4":
                            descrizioneerrore = ErroreDitron + "-CHIAVE MACCHINA NON RICONOSCIUTA";
                            break;
                        case "ERRORE 16/7":
                            descrizioneerrore = ErroreDitron + "-FUNZIONE NON AMMESSA";
                            break;
                        case "ERRORE 16/8":
                            descrizioneerrore = ErroreDitron + "-CODICE ARTICOLO NON TROVATO OPPURE NON PROGRAMMATO";
                            break;
                        case "ERRORE 16/9":
                            descrizioneerrore = ErroreDitron + "-MANCA RESTO";
                            break;
                        case "ERRORE 16/10":
                            descrizioneerrore = ErroreDitron + "-SLIP SPENTA";
                            break;
                        case "ERRORE 16/11":
                            descrizioneerrore = ErroreDitron + "-EFFETTUARE PRELIEVO DI CASSA";
                            break;
                        case "ERRORE 16/16":
                            descrizioneerrore = ErroreDitron + "-TOTALE IN NEGATIVO";
                            break;
                        case "ERRORE 16/20":
                            descrizioneerrore = ErroreDitron + "-FINIRE SCONTRINO";
                            break;
                        case "ERRORE 16/22":
                            descrizioneerrore = ErroreDitron + "-FINE CARTA SCONTRINO";
                            break;
                        case "ERRORE 16/24":
                            descrizioneerrore = ErroreDitron + "-MOVIMENTO CONTABILE NON AMMESSO";
                            break;
                        case "ERRORE 16/25":
                            descrizioneerrore = ErroreDitron + "-CODICE VALUTA INESISTENTE";
                            break;
                        case "ERRORE 16/26":
                            descrizioneerrore = ErroreDitron + "-PLU NON TROVATO";
                            break;
                        case "ERRORE 16/27":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI COLLEGAMENTO";
                            break;
                        case "ERRORE 16/31":
                            descrizioneerrore = ErroreDitron + "-NON AMMESSO SE NON DOPO AZZERAMENTO FISCALE";
                            break;
                        case "ERRORE 16/35":
                            descrizioneerrore = ErroreDitron + "-SLIP PRINTER NON PRESENTE";
                            break;
                        case "ERRORE 16/42":
                            descrizioneerrore = ErroreDitron + "-ERRORE OBBLIGO OPERATORE";
                            break;
                        case "ERRORE 16/43":
                            descrizioneerrore = ErroreDitron + "-TESTA DI STAMPA SOLLEVATA";
                            break;
                        case "ERRORE 16/46":
                            descrizioneerrore = ErroreDitron + "-ERRORE OBBLIGO SUBTOTALE";
                            break;
                        case "ERRORE 16/48":
                            descrizioneerrore = ErroreDitron + "-TAGLIERINA BLOCCATA";
                            break;
                        case "ERRORE 16/90":
                            descrizioneerrore = ErroreDitron + "-ERRORE RT0 02-ERR.MODRT:3A SE SI TENTA DI INVIARE GLI ESITI E NON C'È CONNESSIONE";
                            break;
                        case "ERRORE 16/91":
                            descrizioneerrore = ErroreDitron + "-INVIARE CORRISPETTIVI ALL'AE";
                            break;
                        case "ERRORE 32/0":
                            descrizioneerrore = ErroreDitron + "-ERRORE EM_LINK ";
                            break;
                        case "ERRORE 32/1":
                            descrizioneerrore = ErroreDitron + "-SI SONO VERIFICATI ERRORI DURANTE L'ESECUZIONE ";
                            break;
                        case "ERRORE 32/2":
                            descrizioneerrore = ErroreDitron + "-COMANDO NON AMMESSO";
                            break;
                        case "ERRORE 32/3":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN APERTURA DEL FILE DI IN/OUT";
                            break;
                        case "ERRORE 32/4":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN APERTURA DEL FILE DI ERRORI";
                            break;
                        case "ERRORE 32/5":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN APERTURA DEL FILE DI LOG";
                            break;
                        case "ERRORE 32/6":
                            descrizioneerrore = ErroreDitron + "-ERRORE IN FASE DI AZZERAMENTO ARCHIVIO";
                            break;
                        case "ERRORE 32/7":
                            descrizioneerrore = ErroreDitron + "-IMPOSSIBILE ATTIVARE STAND-BY";
                            break;
                        case "ERRORE 32/8":
                            descrizioneerrore = ErroreDitron + "-ERRORE DURANTE SCARICO ARTICOLI";
                            break;
                        case "ERRORE 32/9":
                            descrizioneerrore = ErroreDitron + "-L'ECR HA ABORTITO LA SESSIONE DI SCARICO";
                            break;
                        case "ERRORE 32/10":
                            descrizioneerrore = ErroreDitron + "-UNO O PIU'' RECORDS SONO STATI PERDUTI";
                            break;
                        case "ERRORE 32/11":
                            descrizioneerrore = ErroreDitron + "-L'ECR RIPORTA OVERFLOW SU DATA-COLLECTION";
                            break;
                        case "ERRORE 32/12":
                            descrizioneerrore = ErroreDitron + "-IMPOSSIBILE ATTIVARE BLOCCO. TRANSAZIONE APERTA SU ECR";
                            break;
                        case "ERRORE 64/0":
                            descrizioneerrore = ErroreDitron + "-ERRORE DI SINTASSI ";
                            break;
                        case "ERRORE 64/1":
                            descrizioneerrore = ErroreDitron + "-FINE LINEA IMPREVISTO";
                            break;
                        case "ERRORE 64/2":
                            descrizioneerrore = ErroreDitron + "-VALORE ALFABETICO NON VALIDO";
                            break;
                        case "ERRORE 64/3":
                            descrizioneerrore = ErroreDitron + "-CODICE ARTICOLO NON VALIDO";
                            break;
                        case "ERRORE 64/4":
                            descrizioneerrore = ErroreDitron + "-VALORE NON NUMERICO IMPREVISTO";
                            break;
                        case "ERRORE 64/5":
                            descrizioneerrore = ErroreDitron + "-VALORE IVA NON VALIDO";
                            break;                        
                        case "ERRORE 64/6":
                            descrizioneerrore = ErroreDitron + "-REARTO NON VALIDO";
                            break;                        
                        case "ERRORE 64/7":
                            descrizioneerrore = ErroreDitron + "-COMANDO NON RICONOSCIUTO";
                            break;                        
                        case "ERRORE 64/8":
                            descrizioneerrore = ErroreDitron + "-VALORE NUMERICO NON AMMESSO";
                            break;                        
                   }
                } 

                // Example: funzione "cmd=CLEAR", code 4 and description "ERRORE 4/7 : ..." give
                // "Errore - cmd=CLEAR : n. 4 - ERRORE 4/7-FUNZIONE NON AMMESSA".
                Program.Risposta = "Errore - " + funzione + " : n. " + errore + " - " + descrizioneerrore;
            }
            else
            {
                // A null or empty description means a WEC error from the JSON error field, and a
                // number outside 1 to 5 is shown as it is.
                switch (errore)
                {
                    case 1:
                        Program.Risposta = "Errore - " + funzione + " : La connessione con lo strato WEC non è attiva (va eseguita una init)";
                        break;
                    case 2:
                        Program.Risposta = "Errore - " + funzione + " : L’ECR è occupato (connessione via TCP cross oppure WEC già attivo)";
                        break;
                    case 3:
                        Program.Risposta = "Errore - " + funzione + " : Operazione/risorse inesistente";
                        break;
                    case 4:
                        Program.Risposta = "Errore - " + funzione + " : Metodo HTTP non ammesso";
                        break;
                    case 5:
                        Program.Risposta = "Errore - " + funzione + " : ECR occupato nell’esecuzione di un comando WEC";
                        break;
                    default:
                        Program.Risposta = "Errore - " + funzione + " : n. " + errore;
                        break;
                }                
            }
        }

        #region Hydra
        /// <summary>
        /// Sends one command through the Hydra library and leaves its reply in ReadData. Both
        /// globals are cleared first, as in ComandiCustom. A failed command takes its error from
        /// the library status, and StatoRTHydra then names the cause when it is a known one.
        /// </summary>
        private static void ComandiHydra(String comando)
        {
            ReadData = String.Empty;
            Risposta = String.Empty;
            String NomeErrore;
            // The reply data is read from the library status only when PrintSingleCMD returns
            // true.
            if (HYDRT.PrintSingleCMD(comando, out NomeErrore))
                ReadData = HYDRT._Pstatus.reply.Data;
            else
            {
                ImpostaErroreHyd("Errore - Comando : " + comando, NomeErrore, true);
                StatoRTHydra();
            }
            // Each command is traced as command@error@reply, including failures.
            SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
        }

        /// <summary>
        /// Closes the Hydra connection. swesito is true when the command went well: only then does
        /// a failed close become the answer; after a failed command it is only logged.
        /// </summary>
        private static void ChiudiHydRT(String[] parametricollegamento, bool swesito)
        {
            if (!HYDRT.CloseCommunication())
                ImpostaErroreHyd("Errore - CHIUSURA : ", String.Empty, swesito);
        }

        /// <summary>
        /// The library path reaches the same register over the network, so the PDF is fetched
        /// the same way as on the web-service path.
        /// </summary>
        private static void ScaricoPDFHydra(String[] parametri, String[] parametricollegamento)
        {
            ScaricoPDFHydraWS(parametri, parametricollegamento);
        }
        #endregion

        #region Hydra WS
        /// <summary>
        /// Sends comandi[inizio] to comandi[fine] in order, each as its own GET to the register's
        /// web interface, with "/" and spaces escaped. It stops at the first error. A reply whose
        /// first two characters are not "00" is an error. The last reply is returned and also left
        /// in ReadData.
        /// </summary>
        private static string HydraWSEsegui(String[] parametricollegamento, String[] comandi, int inizio, int fine)
        {
            Risposta = String.Empty;
            ReadData = String.Empty;
            string url = "http://" + parametricollegamento[4] + "/_io?cmd=4&js=0&pkt=";
            for (int i = inizio; i <= fine; i++)
            {
                string comando = comandi[i].Trim();
                ReadData = String.Empty;
                try
                {
                    // Only '/' and spaces are escaped; every other character goes into the URL
                    // unchanged.
                    HttpWebRequest request = WebRequest.Create(url + comando.Replace("/", "%2F").Replace(" ", "%20")) as HttpWebRequest;
                    request.Method = "GET";
                    HttpWebResponse response = request.GetResponse() as HttpWebResponse;
                    StreamReader sr = new StreamReader(response.GetResponseStream());
                    ReadData = sr.ReadToEnd();
                    sr.Close();
                }
                catch (Exception ex)
                {
                    Risposta = "Errore - " + comando + " : " + ex.Message;
                }
                SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
                // Example: a reply starting "00/" passes. A reply starting "12/", or one shorter
                // than two characters, becomes "Errore - command : reply" and stops the loop.
                if (String.IsNullOrEmpty(Risposta) && (ReadData.Length < 2 || ReadData.Substring(0, 2) != "00"))
                    Risposta = "Errore - " + comando + " : " + ReadData;
                if (!String.IsNullOrEmpty(Risposta))
                    break;
            }
            // Returns the last reply even after an error, so callers test Risposta, not the return
            // value.
            return ReadData;
        }

        /// <summary>
        /// Command "a": the fourth field of the reply holds the serial digits and the sixth the
        /// model code. For example "12345678" and "TN" give the serial "12MTN345678" and the model
        /// "Hydra".
        /// </summary>
        private static void LeggiMatricolaHydraWS(String[] parametricollegamento)
        {
            String[] comando = { "a" };
            HydraWSEsegui(parametricollegamento, comando, 0, 0);
            if (!String.IsNullOrEmpty(Risposta))
                return;
            // The reply must have at least six '/' fields, or the indexing below throws.
            string[] campi = ReadData.Split('/');
            Matricola = campi[3].Substring(0, 2) + "M" + campi[5] + campi[3].Substring(2);
            switch (campi[5])
            {
                case "TN":
                    ModelloRT = "Hydra";
                    break;
                case "PD":
                    ModelloRT = "Helios";
                    break;
                case "CA":
                    ModelloRT = "Edoplus";
                    break;
                case "VR":
                    ModelloRT = "Aura";
                    break;
            }
        }

        /// <summary>
        /// Reads what the RT line needs: the model and serial ("a"), the firmware release ("v"),
        /// the last closure number ("0/2") and, from that closure's record (",/101" then "*/1"),
        /// its date as ddMMyyHHmmss.
        /// </summary>
        private static void HydraWSRT(String[] parametricollegamento)
        {
            if (String.IsNullOrEmpty(ModelloRT) || String.IsNullOrEmpty(Matricola))
                LeggiMatricolaHydraWS(parametricollegamento);
            if (!String.IsNullOrEmpty(Risposta))
                return;
            String[] comando = { "v" };
            HydraWSEsegui(parametricollegamento, comando, 0, 0);
            if (!String.IsNullOrEmpty(Risposta))
                return;
            // The fourth '/' field of the "v" reply, trimmed.
            VersioneFWRT = ReadData.Split('/')[3].Trim();
            comando[0] = "0/2";
            HydraWSEsegui(parametricollegamento, comando, 0, 0);
            if (!String.IsNullOrEmpty(Risposta))
                return;
            int chiusura = Convert.ToInt32(ReadData.Split('/')[3]);
            NrChiusura = chiusura.ToString("0000");
            // Example: closure 124 gives NrChiusura "0124" and the request ",/101/0/0/124/124".
            comando[0] = ",/101/0/0/" + chiusura.ToString() + "/" + chiusura.ToString();
            HydraWSEsegui(parametricollegamento, comando, 0, 0);
            if (!String.IsNullOrEmpty(Risposta))
                return;
            comando[0] = "*/1";
            HydraWSEsegui(parametricollegamento, comando, 0, 0);
            if (!String.IsNullOrEmpty(Risposta))
                return;
            // The fourth field holds the year at 13, the month at 15, the day at 17 and, after a
            // separator, hhmmss at 20.
            string data = ReadData.Split('/')[3];
            DataChiusuraRT = data.Substring(17, 2) + data.Substring(15, 2) + data.Substring(13, 2) + data.Substring(20, 6);
        }

        /// <summary>
        /// Command ",/105" reads the last document: its closure is the fifth field and its number
        /// the sixth.
        /// </summary>
        private static void LeggiScontrinoHydraWS(String[] parametricollegamento)
        {
            String[] comando = { ",/105" };
            HydraWSEsegui(parametricollegamento, comando, 0, 0);
            if (!String.IsNullOrEmpty(Risposta))
                return;
            string[] campi = ReadData.Split('/');
            // Example: fields 4 and 5 holding "124" and "42" give NrChiusura "0124" and
            // NrScontrino "0042".
            NrScontrino = Convert.ToInt32(campi[5]).ToString("0000");
            NrChiusura = Convert.ToInt32(campi[4]).ToString("0000");
        }

        /// <summary>
        /// parametri[1] is the ddMMyyyy date, [2] the closure, [3] the receipt number and [4] the
        /// local folder, as for the Custom registers. The register keeps the PDF under
        /// 1:PDF/yyyyMMdd/ as serial_zCLOSURE_RECEIPT.pdf.
        /// </summary>
        private static void ScaricoPDFHydraWS(String[] parametri, String[] parametricollegamento)
        {
            string cartellart = parametri[1].Substring(4, 4) + parametri[1].Substring(2, 2) + parametri[1].Substring(0, 2);
            // Example: serial S, closure "0124" and receipt "0042" give "S_z0124_0042.pdf" in the
            // yyyyMMdd folder; no credentials are sent with this request.
            string nomefilepdf = Matricola + "_z" + parametri[2] + "_" + parametri[3] + ".pdf";
            if (!Directory.Exists(parametri[4]))
                Directory.CreateDirectory(parametri[4]);
            string url = "http://" + parametricollegamento[4] + "/1:PDF/" + cartellart + "/" + nomefilepdf;
            try
            {
                using (WebClient client = new WebClient())
                {
                    client.DownloadFile(url, parametri[4] + "/" + nomefilepdf);
                }
            }
            catch (Exception ex)
            {
                // A failed download becomes the answer instead of throwing.
                Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
        }
        #endregion

        #region Ditron WEC
        /// <summary>
        /// One request to the WEC interface of the register at parametricollegamento[4]:
        /// "init" opens the session, "cmd" sends one line (cmd=...), "status" reads the outcome of
        /// the last line, "close" ends the session, and "dwn/name" downloads a file the register
        /// produced, saved under its name in the working folder. Every reply but a download is
        /// JSON; a non-zero "error" is a WEC error (ImpostaErroreDitron, codes 1 to 5). After a
        /// line, the status is read into DitronStatus: a non-zero code is the register's error, and
        /// msg carries the answer of an INFO line.
        /// </summary>
        private static void DitronWSEsegui(String[] parametricollegamento, String metodo, String risorsa, String dati)
        {
            Risposta = String.Empty;
            ReadData = String.Empty;
            // risorsa is appended to the host as the path, so a "dwn/" name lands directly in the
            // URL.
            HttpWebRequest request = WebRequest.Create("http://" + parametricollegamento[4] + "/" + risorsa) as HttpWebRequest;
            request.Method = metodo;
            HttpWebResponse response;
            try
            {
                if (metodo == "POST")
                {
                    Byte[] bytes = Encoding.ASCII.GetBytes(dati);
                    request.ContentType = "application/x-www-form-urlencoded";
                    request.ContentLength = bytes.Length;
                    Stream stream = request.GetRequestStream();
                    stream.Write(bytes, 0, bytes.Length);
                    stream.Close();
                }
                response = request.GetResponse() as HttpWebResponse;
            }
            catch (WebException wex)
            {
                // A WEC error comes back with an HTTP error status and its JSON body.
                response = wex.Response as HttpWebResponse;
                if (response == null)
                {
                    Risposta = "Errore - " + risorsa + " : " + wex.Message;
                    return;
                }
            }
            // A download writes the body to the name after "dwn/" in the working folder and
            // returns without parsing any JSON.
            if (risorsa.StartsWith("dwn/") && response.StatusCode == HttpStatusCode.OK)
            {
                using (FileStream fs = new FileStream(risorsa.Substring(4), FileMode.Create))
                    response.GetResponseStream().CopyTo(fs);
                response.Close();
                return;
            }
            StreamReader sr = new StreamReader(response.GetResponseStream());
            ReadData = sr.ReadToEnd();
            sr.Close();
            // The JSON is logged in formatted form together with the request that produced it.
            SwRt.WriteLine(metodo + " " + risorsa + " " + dati + Environment.NewLine + JsonHelper.FormatJson(ReadData));
            // Every JSON reply is first read for its error field alone; a non-zero value is a WEC
            // error with no description. A body that is not JSON throws here and ends in Main's
            // catch.
            Ditron.DitronClose esito = JsonConvert.DeserializeObject<Ditron.DitronClose>(ReadData);
            if (esito != null && esito.error != 0)
            {
                ImpostaErroreDitron(risorsa, esito.error, null);
                return;
            }
            switch (risorsa)
            {
                case "init":
                    Ditron.DitronInit init = JsonConvert.DeserializeObject<Ditron.DitronInit>(ReadData);
                    SwRt.WriteLine("init : " + init.result);
                    break;
                case "cmd":
                    Ditron.DitronCmd comando = JsonConvert.DeserializeObject<Ditron.DitronCmd>(ReadData);
                    if (comando.code != 0)
                    {
                        // A non-zero command code is the register's refusal; the sent line, not
                        // the resource name, labels the error.
                        ImpostaErroreDitron(dati, comando.code, comando.msg);
                        return;
                    }
                    // The status request clears Risposta and ReadData again, so afterwards
                    // ReadData holds the status JSON rather than the command reply.
                    DitronWSEsegui(parametricollegamento, "GET", "status", "");
                    if (String.IsNullOrEmpty(Risposta) && DitronStatus.code != 0)
                        ImpostaErroreDitron(dati, DitronStatus.code, DitronStatus.msg);
                    break;
                case "status":
                    DitronStatus = JsonConvert.DeserializeObject<Ditron.DitronStatus>(ReadData);
                    break;
            }
        }

        private static void DitronCollegamento(String[] parametricollegamento)
        {
            DitronWSEsegui(parametricollegamento, "POST", "init", "");
        }

        /// <summary>
        /// Closes the session without touching the answer already built: a failed close is only
        /// logged.
        /// </summary>
        private static void DitronClose(String[] parametricollegamento)
        {
            string risposta = Risposta;
            DitronWSEsegui(parametricollegamento, "POST", "close", "");
            if (!String.IsNullOrEmpty(Risposta))
                SwRt.WriteLine(Risposta);
            Risposta = risposta;
        }

        /// <summary>
        /// Sends comandi[inizio] onwards, one line each, and stops at the first error. With
        /// swclear a CLEAR goes first, so no half-typed entry on the register ends up in the
        /// document.
        /// </summary>
        private static void DitronEseguiComandi(String[] parametricollegamento, String[] comandi, int inizio, bool swclear)
        {
            if (swclear)
            {
                DitronWSEsegui(parametricollegamento, "POST", "cmd", "cmd=CLEAR");
                if (!String.IsNullOrEmpty(Risposta))
                    return;
            }
            for (int i = inizio; i < comandi.Length; i++)
            {
                // Example: a payload "AB CD" is sent as "cmd=AB+CD". Other characters go as given,
                // so payloads must already be URL-encoded, like the %27 and %3D that Main uses.
                DitronWSEsegui(parametricollegamento, "POST", "cmd", "cmd=" + comandi[i].Trim().Replace(" ", "+"));
                if (!String.IsNullOrEmpty(Risposta))
                    break;
            }
        }

        /// <summary>
        /// Sends "INFO name" and returns the answer the status carries, or an empty string after
        /// an error.
        /// </summary>
        private static string DitronInfo(String[] parametricollegamento, String nome)
        {
            DitronWSEsegui(parametricollegamento, "POST", "cmd", "cmd=INFO+" + nome);
            if (!String.IsNullOrEmpty(Risposta))
                return String.Empty;
            // A status without a message gives an empty string.
            return DitronStatus.msg == null ? String.Empty : DitronStatus.msg.Trim();
        }

        private static void DitronMatricola(String[] parametricollegamento)
        {
            string matricola = DitronInfo(parametricollegamento, "MATRICOLA");
            if (String.IsNullOrEmpty(Risposta))
                Matricola = matricola;
        }

        private static void DitronModello(String[] parametricollegamento)
        {
            string modello = DitronInfo(parametricollegamento, "MODELLO");
            if (String.IsNullOrEmpty(Risposta))
                ModelloRT = modello;
        }

        /// <summary>
        /// Leaves the last closure number in NrChiusura and its date, as ddMMyyHHmmss, in
        /// ReadData.
        /// </summary>
        private static void DitronUltimaChiusura(String[] parametricollegamento)
        {
            string chiusura = DitronInfo(parametricollegamento, "CHIUSURA");
            if (!String.IsNullOrEmpty(Risposta))
                return;
            // Example: "123" gives "0123".
            NrChiusura = Convert.ToInt32(chiusura).ToString("0000");
            ReadData = DitronInfo(parametricollegamento, "DATACHIUSURA");
        }

        /// <summary>
        /// Leaves the last receipt number in NrScontrino and, as on the other registers, the
        /// closure still open (last closure plus one) in NrChiusura.
        /// </summary>
        private static void DitronUltimoScontrino(String[] parametricollegamento)
        {
            string scontrino = DitronInfo(parametricollegamento, "SCONTRINO");
            if (!String.IsNullOrEmpty(Risposta))
                return;
            NrScontrino = Convert.ToInt32(scontrino).ToString("0000");
            string chiusura = DitronInfo(parametricollegamento, "CHIUSURA");
            if (String.IsNullOrEmpty(Risposta))
                NrChiusura = (Convert.ToInt32(chiusura) + 1).ToString("0000");
        }
        #endregion
    }
}
