using System;
using System.IO;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using System.Globalization;
using System.IO.Ports;
using System.Security.Cryptography;
using CustomEngineering.CeFCom;
namespace RegistratoriCassaRT
{
    partial class Program
    {
        /// <summary>
        /// Entry point: one run handles one command for one register and leaves the outcome in
        /// Risposta, which the finally block hands to ChiusuraRT. An empty Risposta means success
        /// so far. Every protocol branch tests it after each step and stops at the first message.
        /// </summary>
        static void Main(string[] args)
        {

            // stepcomando is reset before anything can fail so the catch block only appends a step
            // name that this run actually set. Only the DITRT RT path sets it.
            stepcomando = string.Empty;
            // logrt.txt is opened in append mode and keeps a history across runs. rt.txt is opened
            // without append, so it only holds the trace of the current run.
            SwLogRt = new StreamWriter("logrt.txt", true);
            SwLogRt.WriteLine("Inizio collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            SwRt = new StreamWriter("rt.txt");
            SwRt.WriteLine("Inizio collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            // Dates and numbers are formatted with an Italian culture whose decimal separator is a
            // comma, group separator a dot and short date pattern dd/MM/yyyy. Convert.ToInt32 and
            // ToString("0000") below run under this culture.
            CultureInfo myCIintl = new CultureInfo("it-IT");
            DateTimeFormatInfo dtfi = myCIintl.DateTimeFormat;
            myCIintl.NumberFormat.NumberDecimalSeparator = ",";
            myCIintl.NumberFormat.NumberGroupSeparator = ".";
            CompareInfo myComp = new CultureInfo("it-IT").CompareInfo;
            dtfi.ShortDatePattern = "dd/MM/yyyy";
            dtfi.DateSeparator = "/";
            // Both the current culture and the UI culture are set on this thread. Every conversion
            // later in Main runs on this thread, so they all see these settings.
            System.Threading.Thread.CurrentThread.CurrentCulture = myCIintl;
            System.Threading.Thread.CurrentThread.CurrentUICulture = myCIintl;
            AppDomain currentDomain = AppDomain.CurrentDomain;
            // The handler is attached before the arguments are parsed. An exception raised outside
            // the try block, such as a missing argument, then still reaches MyExceptionHandler.
            currentDomain.UnhandledException += new UnhandledExceptionEventHandler(MyExceptionHandler);
            SwRt.WriteLine("Fine impostazioni " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            StringBuilder sb = new StringBuilder();
            // The shell may split the command line at spaces. The arguments are joined with no
            // separator, so a space inside a field is lost. The joined text is then split on '|'
            // below.
            for (int i1 = 0; i1 < args.Length; i1++)
            {
                sb.Append(args[i1]);
                SwRt.WriteLine(args[i1]);
                SwLogRt.WriteLine(args[i1]);
            }
            // Lista1[0] is the parameter header and Lista1[1..] are the command payloads. For
            // example "CUSRT,V,...|1001...|1002..." gives Lista1[0] = "CUSRT,V,..." and two
            // payloads, Lista1[1] = "1001..." and Lista1[2] = "1002...".
            string[] Lista1 = sb.ToString().Split('|');
            // The header is comma separated: [0] protocol, [1] command, [5] file name used by the
            // Olivetti branches, [7] number of copies, [8] serial number, [9] pause flag, [10] PDF
            // flag. The header needs at least 11 fields, otherwise Lista2[10] throws before the
            // try block.
            string[] Lista2 = Lista1[0].Split(',');
            Protocollo = Lista2[0];
            string cmd = Lista2[1];
            SwRt.WriteLine(Protocollo);
            SwRt.WriteLine(cmd);
            // These fields are shared by every protocol routine and must start empty. Later code
            // treats a non-empty NrScontrino as "a receipt was issued" and only then builds the
            // final receipt line.
            Quote = "\"";
            NrScontrino = string.Empty;
            NrChiusura = string.Empty;
            Matricola = string.Empty;
            ModelloRT = string.Empty;
            Risposta = string.Empty;
            // The serial number may come in blank. Several branches read it from the device when
            // it is empty, and the final line pads it to 11 characters.
            Matricola = Lista2[8];
            if (!string.IsNullOrEmpty(Matricola))
                Matricola = Matricola.Trim();
            swPausaCopiaInterna = Lista2[9];
            swPdf = Lista2[10];
            SwRt.WriteLine("Fine valori iniziali " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
            // esito holds the result of the Olivetti file exchanges. Each AttesaOlivetti call
            // overwrites it, so only the last call decides whether the next step runs.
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
                        // A failed connection leaves a message in Risposta, so the whole command
                        // block below is skipped. Risposta is still reported in finally.
                        CollegamentoCustom(Lista2);
                        
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            SwRt.WriteLine("Inizio comando " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                            switch (cmd)
                            {
                                case "CC":
                                    // "CC" sends every payload in order and stops at the first one
                                    // that sets Risposta. Payloads after a failure are never sent.
                                    for (int i = 1; i < Lista1.Length; i++)
                                    {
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
                                case "PDF":
                                    ScaricoPDFCustom(Lista1, Lista2);
                                    break;
                                case "CPDF":
                                    CancellaPDFCustom(Lista1, Lista2);
                                    break;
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
                                    // The R command is rejected with a fixed message on every
                                    // protocol and never reaches the register.
                                    Risposta = "Errore - Funzione di ristampa ultimo scontrino non implementata";
                                    break;
                                case "IC":
                                    // IC sends two payloads with a 10 second wait between them.
                                    // The second payload is sent only when the first one succeeds.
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
                                // AN runs three steps in order against the same document: a check
                                // (suffix 9), then suffix 8, then the cancel itself (suffix 1).
                                // Each step needs a reply of "1" before the next step is sent. A
                                // reply of "0" or "2" turns into an error message.
                                case "AN":
                                    string pr1 = Lista1[1];
                                    string comando = string.Empty;
                                    comando = pr1 + "9";
                                    // Lista1[2] holds the serial number and is appended with the
                                    // length tag "11" only when it has exactly 11 characters.
                                    // Lista1[3] holds the date, tagged "08" when it has exactly 8
                                    // characters. This access needs Lista1 to have at least 3
                                    // elements, otherwise it throws instead of yielding null.
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            comando += "11" + Lista1[2];
                                    // The date is read only when exactly four elements are
                                    // present. An extra element therefore drops the date tag
                                    // altogether.
                                    if (Lista1.Length == 4)
                                        if (Lista1[3] != null)
                                            if (Lista1[3].Length == 8)
                                                comando += "08" + Lista1[3];
                                    ComandiCustom(comando);
                                    SwRt.WriteLine(comando + "@" + Risposta + "@" + ReadData);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // In CNCRT the reply is cut to bridator first character before
                                        // comparing. In CUSRT it is compared whole, so a longer
                                        // reply matches none of "0", "1" or "2" and the chain
                                        // stops without setting an error.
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
                                            // The suffix-8 request repeats the same optional
                                            // serial and date tags as the check, so both address
                                            // the same document.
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
                                                            // After a successful cancel, 1003 reads the document
                                                            // counters. The receipt number is taken from
                                                            // characters 56 to 59 of that reply, so the reply
                                                            // must be at least 60 characters long.
                                                            ComandiCustom("1003");
                                                            SwRt.WriteLine("1003@" + Risposta + "@" + ReadData);
                                                            if (string.IsNullOrEmpty(Risposta))
                                                            {
                                                                NrScontrino = ReadData.Substring(56, 4);
                                                                ComandiCustom("1104");
                                                                SwRt.WriteLine("1104@" + Risposta + "@" + ReadData);
                                                            }
                                                            // The closure number sent back is the last closure
                                                            // read by 1104 plus one, meaning the closure still
                                                            // open. For example a reply starting "0041" gives
                                                            // NrChiusura "0042".
                                                            if (string.IsNullOrEmpty(Risposta))
                                                                NrChiusura = (Convert.ToInt32(ReadData.Substring(0, 4)) + 1).ToString("0000");
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                    }
                                    break;
                                case "RT":
                                    // The RT line uses fixed widths: the model padded to 32
                                    // characters, then the serial number, then 12 characters from
                                    // the 1106 reply, then 4 from the 1104 reply, all separated by
                                    // "-".
                                    string Buf1 = "RT : " + ModelloRT.PadRight(32) + "-" + Matricola;
                                    ComandiCustom("1106");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        Buf1 += "-" + ReadData.Substring(0, 12);
                                        ComandiCustom("1104");
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            Buf1 += "-" + ReadData.Substring(0, 4);
                                            Risposta = Buf1;
                                        }
                                    }
                                    break;
                                case "CMD":
                                    ComandiCustom(Lista1[1]);
                                    // The CMD result is only turned into a message when the reply
                                    // is non-empty and not "00000". A reply of "00000" leaves
                                    // Risposta empty, which counts as success.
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
                                    if (string.IsNullOrEmpty(Risposta))
                                        SwRt.WriteLine("1008@" + Matricola);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        ComandiCustom("1003");
                                        SwRt.WriteLine("1003@" + Risposta + "@" + ReadData);
                                    }
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // Same layout as in AN: the receipt number sits at
                                        // characters 56 to 59 of the 1003 reply, and NrChiusura is
                                        // the 1104 value plus one.
                                        NrScontrino = ReadData.Substring(56, 4);
                                        ComandiCustom("1104");
                                        SwRt.WriteLine("1104@" + Risposta + "@" + ReadData);
                                    }
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        NrChiusura = (Convert.ToInt32(ReadData.Substring(0, 4)) + 1).ToString("0000");
                                        // Lista2[7] is the number of copies to print. A value of 1
                                        // with the PDF flag "S" is raised to 2, so one extra copy
                                        // exists for the PDF. A non-numeric value throws, and the
                                        // catch block reports it.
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
                                            if (swPausaCopiaInterna == "S")
                                                Thread.Sleep(5000);
                                            // Copies are printed with 4007, one fewer time than
                                            // swcopia, since the receipt itself counts as the
                                            // first copy. For example swcopia 3 sends 4007 twice.
                                            for (int j5 = 1; j5 < swcopia; j5++)
                                            {
                                                ComandiCustom("4007");
                                                SwRt.WriteLine("4007-" + j5.ToString() + "@" + Risposta + "@" + ReadData);
                                                if (!string.IsNullOrEmpty(Risposta))
                                                {
                                                    // A failed copy clears Risposta, so the sale is
                                                    // still reported as issued. The remaining copies are
                                                    // skipped.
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
                            // The connection is closed only on success. The final receipt line is
                            // built only when a receipt number was read. NrChiusura must then be
                            // numeric as well, or Convert.ToInt32 throws.
                            if (string.IsNullOrEmpty(Risposta))
                            {
                                ChiudiCustom(Lista2);
                                if (!string.IsNullOrEmpty(NrScontrino))
                                {
                                    // A blank serial number is replaced by 11 spaces, so the final
                                    // line keeps a fixed width.
                                    if (string.IsNullOrEmpty(Matricola))
                                        Matricola = "           ";
                                    // Example: NrScontrino "0012", NrChiusura "0042" and serial
                                    // "ABC12345678" give "Scontrino n. : 0012-0042-ABC12345678".
                                    Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                    SwRt.WriteLine("Finale@" + Risposta);
                                }
                            }
                            SwRt.WriteLine("Fine comando " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        }
                        break;
                    case "CWSRT":
                        switch (cmd)
                        {
                            case "RT":
                                LeggiRTCustomWS(Lista2);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    // The web-service RT line takes the serial number, the date
                                    // and the closure number from LeggiRTCustomWS. Only 12
                                    // characters of ReadData are used.
                                    string Buf2 = "RT : " + ModelloRT.PadRight(32) + "-" + Matricola;
                                    Buf2 += "-" + ReadData.Substring(0, 12);
                                    Buf2 += "-" + NrChiusura;
                                    Risposta = Buf2;
                                }
                                break;
                            case "CMD":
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
                                // The web-service IC copies Lista1[0..3] and, after a 10 second
                                // pause, sends Lista1[4..6] with the same header. Lista1 must have
                                // at least 7 elements, or the second step throws.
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
                                Risposta = "CMD : " + CtrCartaCustomWS(Lista2);
                                break;
                            case "AN":
                                LeggiCMDCustomWS(Lista2, Lista1, "ANC");
                                if (string.IsNullOrEmpty(Risposta))
                                {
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
                                        // Before the cancel is sent, the character at index 128 of
                                        // the third non-empty line of scontrino.txt is overwritten
                                        // with "0". That line must be at least 129 characters
                                        // long, or Substring throws.
                                        string Buf2 = System.IO.File.ReadAllText("scontrino.txt");
                                        char[] delimiterChars = { '\r', '\n' };
                                        string[] lbuf2 = Buf2.Split(delimiterChars, StringSplitOptions.RemoveEmptyEntries);
                                        // RemoveEmptyEntries drops blank lines, so the rewritten
                                        // file has no empty lines and uses Windows line endings.
                                        lbuf2[2] = lbuf2[2].Substring(0, 128) + "0" + lbuf2[2].Substring(129);
                                        StreamWriter sw2 = new StreamWriter("scontrino.txt");
                                        for (int i3 = 0; i3 < lbuf2.Length; i3++)
                                        {
                                            sw2.WriteLine(lbuf2[i3]);
                                        }
                                        sw2.Close();
                                        LeggiCMDCustomWS(Lista2, Lista1, "AN");
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            // The web-service cancel line only adds the closure
                                            // number and serial number when the closure number is
                                            // known. Otherwise it ends right after "-".
                                            Risposta = "Scontrino n. : " + NrScontrino + "-";
                                            if (!string.IsNullOrEmpty(NrChiusura))
                                                Risposta += NrChiusura + "-" + Matricola;
                                        }
                                    }
                                }
                                break;
                            case "V":
                                LeggiCMDCustomWS(Lista2, Lista1, cmd);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    int swcopia = Convert.ToInt32(Lista2[7]);
                                    if (swcopia == 1)
                                        if (swPdf == "S")
                                            swcopia = 2;
                                    if (swcopia > 1)
                                    {
                                        if (swPausaCopiaInterna == "S")
                                            Thread.Sleep(5000);
                                        // Web-service copies are reprinted as duplicates, with the
                                        // same count rule as the local flow. A failed duplicate
                                        // clears Risposta, so the sale still counts as done.
                                        for (int j5 = 1; j5 < swcopia; j5++)
                                        {
                                            RistampaScontrinoCustomWS(Lista2);
                                            SwRt.WriteLine("printDuplicateReceipt-" + j5.ToString() + "@" + Risposta + "@" + ReadData);
                                            if (!string.IsNullOrEmpty(Risposta))
                                            {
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
                    case "OLIRT":
                    SwRt.WriteLine("Collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        // Risposta is always empty at this point, so the Olivetti commands always
                        // run. The exchange goes through files processed by AttesaOlivetti, and
                        // the file to send comes from Lista2[5].
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            switch (cmd)
                            {
                                case "CG":
                                    AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "RG":
                                    AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "D":
                                    // D and A pass false as the third argument, V passes true, and
                                    // the others use the default. How the flag changes the wait is
                                    // decided inside AttesaOlivetti.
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
                                    Risposta = "CMD : 0";
                                    break;
                                case "AN":
                                    string pr1 = Lista1[1];
                                    string comando = string.Empty;
                                    // The cancel request is written as a semicolon list with mode
                                    // 4 for the check. The 11-character serial number is appended
                                    // only when it is present. The same text with mode 1 is then
                                    // sent as the real cancel.
                                    comando = "1062;4;1; ;" + pr1;
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            comando += ";" + Lista1[2];
                                    // The writer is flushed and closed before AttesaOlivetti runs,
                                    // so the request file is complete when it is passed on.
                                    StreamWriter sw1O = new StreamWriter("annullo.txt");
                                    sw1O.WriteLine(comando);
                                    sw1O.Flush();
                                    sw1O.Close();
                                    sw1O.Dispose();
                                    GC.SuppressFinalize(sw1O);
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
                                                esito = AttesaOlivetti(Lista2, "Olivetti\\NrScontrinoOlivetti.txt");
                                                if (esito)
                                                {
                                                    // In the receipt number reply, line 4 field 4 is the
                                                    // serial number and line 5 field 5 holds closure and
                                                    // receipt together. Characters 0 to 3 are the
                                                    // closure and 5 to 8 the receipt, for example
                                                    // "0042-0012" gives closure 0042 and receipt 0012.
                                                    Matricola = FileOutOlivetti[3].Substring(11).Split(';')[3].Trim();
                                                    string Buf2 = FileOutOlivetti[4].Substring(11).Split(';')[4].Trim();
                                                    NrScontrino = Buf2.Substring(5, 4);
                                                    NrChiusura = Buf2.Substring(0, 4);
                                                    Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola;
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
                                case "RT":
                                    LeggiMatricolaOlivetti(Lista2);
                                    esito = AttesaOlivetti(Lista2, "Olivetti\\NrChiusuraOlivetti.txt");
                                    if (esito)
                                    {
                                        string Buf1 = "RT : ";
                                        Buf1 += ModelloRT.Trim().PadRight(32);
                                        Buf1 += "-" + Matricola;
                                        // The closure date is not read directly. It is derived by
                                        // going back from today by the day count in line 5, field
                                        // 4. For example 3 days before 10/05/2024 gives
                                        // "070524000000".
                                        DateTime Buf2 = DateTime.Now.AddDays(Convert.ToInt32(FileOutOlivetti[4].Substring(11).Split(';')[3]) * -1);
                                        Buf1 = Buf1 + "-" + Buf2.Day.ToString("00") + Buf2.Month.ToString("00") + Buf2.Year.ToString("0000").Substring(2, 2) + "000000";
                                        // The closure number comes from line 4, field 5,
                                        // zero-padded to 4 digits.
                                        Buf1 = Buf1 + "-" + Convert.ToInt32(FileOutOlivetti[3].Substring(11).Split(';')[4]).ToString("0000");
                                        Risposta = Buf1;
                                        SwRt.WriteLine(Buf1);
                                    }
                                    break;
                                case "CMD":
                                    AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "CC":
                                    esito = AttesaOlivetti(Lista2, Lista2[5]);
                                    break;
                                case "V":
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
                                            if (string.IsNullOrEmpty(Matricola))
                                                Matricola = "           ";
                                            Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        }
                                    }
                                    break;
                                case "RS":
                                    pr1 = Lista1[1];
                                    comando = string.Empty;
                                    // The return check uses code 1069 with the document reference
                                    // in third position. After a successful mode-1 request, every
                                    // payload from Lista1[3] onward is written to corpostorno.txt
                                    // as the return body.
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
                                        string Buf1 = FileOutOlivetti[3].Substring(11).Split(';')[2].Trim();
                                        if (Buf1 == "0" || Buf1 == "1")
                                        {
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
                                                    // The 3 second wait after the return body comes
                                                    // before the receipt number is read, so the register
                                                    // has time to finish the document.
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
                    case "OWSRT":
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            switch (cmd)
                            {
                                case "CG":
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
                                    Risposta = "Errore - Funzione ristampa ultimo scontrino non implementata";
                                    break;
                                case "IC":
                                    Risposta = "Errore - Funzione Forza invio chiusure sospese non implementata";
                                    break;
                                case "FC":
                                    Risposta = "CMD : " + CtrCartaOlivettiWS(Lista2);
                                    break;
                                case "AN":
                                    // Lista1[1] packs the document reference as closure (4
                                    // characters), receipt (4 characters) and date (8 characters).
                                    // It must be at least 16 characters long, or Substring throws.
                                    NrChiusura = Lista1[1].Substring(0, 4);
                                    NrScontrino = Lista1[1].Substring(4, 4);
                                    DataScontrino = Lista1[1].Substring(8, 8);
                                    if (Lista1[2] != null)
                                        if (Lista1[2].Length == 11)
                                            Matricola = Lista1[2];
                                    LeggiVerificaAnnulloOlivettiWS(Lista2, "4");
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        // Check results "0" and "1" allow the cancel. The final
                                        // line is only built when the cancel step itself returns
                                        // "0". Any other cancel result leaves Risposta empty.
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
                                    LeggiMatricolaOlivettiWS(Lista2);
                                    if (string.IsNullOrEmpty(Risposta))
                                    {
                                        LeggiChiusuraOlivettiWS(Lista2);
                                        if (string.IsNullOrEmpty(Risposta))
                                        {
                                            string Buf1 = "RT : ";
                                            Buf1 += ModelloRT.Trim().PadRight(32);
                                            Buf1 += "-" + Matricola;
                                            // DataChiusura is formatted as ddMMyy followed by six
                                            // zeros, the same 12-character shape the other RT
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
                                            // The new array is two shorter than Lista1, and
                                            // filling starts at index 1, so element 0 stays null.
                                            // Payloads Lista1[3..] land at comando1[1..], the same
                                            // positions EseguiComandiOlivettiWS finds in Lista1
                                            // for sales.
                                            string[] comando1 = new string[Lista1.Length - 2];
                                            for (int j1 = 3; j1 < Lista1.Length; j1++)
                                            {
                                                comando1[j1 - 2] = Lista1[j1];
                                            }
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
                        // A failed connection does not stop the Hydra branch. The command still
                        // runs, and the close at the end receives the outcome flag.
                        CollegamentoHydRT(Lista2);
                        switch (cmd)
                        {
                            case "A":
                                ComandiHydra(Lista1[1]);
                                break;
                            case "R":
                                Risposta = "Errore - Funzione di ristampa ultimo scontrino non implementata";
                                break;
                            case "IC":
                                Risposta = "Errore - Funzione di Forza invio chiusure sospese non implementata";
                                break;
                            case "FC":
                                Risposta = "CMD : 0";
                                break;
                            case "AN":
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
                                string Buf3 = HYDRT.Model_Info.Trim() + " - " + HYDRT.FW_Version_Info.Trim();
                                Buf2 = "RT : " + Buf3.PadRight(32) + "-" + Matricola;
                                ComandiHydra("i/");
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    string[] Buf1 = ReadData.Split('/');
                                    // In the RT reply, "i/" fields 0 and 1 are joined to form the
                                    // date and time part of the line, and field 2 is the last
                                    // closure.
                                    Buf2 = Buf2 + "-" + Buf1[0] + Buf1[1];
                                    Buf2 = Buf2 + "-" + Convert.ToInt32(Buf1[2]).ToString("0000");
                                    Risposta = Buf2;
                                }
                                break;
                            case "CMD":
                                ComandiHydra(Lista1[1]);
                                if (!string.IsNullOrEmpty(ReadData))
                                    Risposta = "CMD : " + ReadData;
                                break;
                            case "CC":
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
                            // The Hydra close receives true on success and false on failure, so it
                            // always runs, unlike the Custom branch.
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
                            // The serial number is read from the device before the command only
                            // when the header left it blank.
                            if (string.IsNullOrEmpty(Matricola))
                                LeggiMatricolaHydraWS(Lista2);
                        SwRt.WriteLine("Collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        switch (cmd)
                        {
                            case "CG":
                                // HydraWSEsegui receives the first and last index of the Lista1
                                // payloads to send. For example (1, 1) sends only Lista1[1].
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
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, Lista1.Length - 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + cmdHydraWS;
                                break;
                            case "A":
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    Risposta = "CMD : " + cmdHydraWS;
                                break;
                            case "R":
                                // R and IC do nothing for this protocol and end with an empty
                                // Risposta.
                                break;
                            case "IC":
                                break;
                            case "FC":
                                Risposta = "CMD : 0";
                                break;
                            case "AN":
                                cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                if (string.IsNullOrEmpty(Risposta))
                                    LeggiScontrinoHydraWS(Lista2);
                                break;
                            case "RT":
                                HydraWSRT(Lista2);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    string Buf2 = string.Empty;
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
                                string[] comando1=new string[1];
                                if (cmd == "RS")
                                {
                                    i1 = 2;
                                    cmdHydraWS = HydraWSEsegui(Lista2, Lista1, 1, 1);
                                }
                                if (string.IsNullOrEmpty(Risposta))
                                {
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
                                                // The copy request reprints the same receipt number
                                                // range. Index range (0, 0) sends only this one
                                                // element.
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
                        switch (cmd)
                        {
                            case "CG":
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
                                Risposta = "CMD : " + CtrCartaEpson(Lista2);
                                break;
                            case "AN":
                                if (string.IsNullOrEmpty(Matricola))
                                    LeggiMatricolaEpson(Lista2);
                                EseguiComandiEpson(Lista2, "IO");
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    NrScontrino = UltScontrinoEpson(Lista2);
                                    if (!string.IsNullOrEmpty(NrScontrino))
                                    {
                                        // The receipt counter read from the Epson register already
                                        // points past the cancel document, so one is subtracted.
                                        // One is added to the last closure to give the open
                                        // closure.
                                        Risposta = "Scontrino n. : " + (Convert.ToInt32(NrScontrino) - 1).ToString("0000") + "-";
                                        NrChiusura = UltChiusuraEpson(Lista2);
                                        if (!string.IsNullOrEmpty(NrChiusura))
                                            Risposta += (Convert.ToInt32(NrChiusura) + 1).ToString("0000") + "-" + Matricola;
                                        SwRt.WriteLine("Finale@" + Risposta);
                                    }
                                }
                                break;
                            case "RT":
                                LeggiMatricolaEpson(Lista2);
                                string buf1 = string.Empty;
                                // The model padding is computed by hand and needs ModelloRT to be
                                // 32 characters or shorter. A longer model makes the space count
                                // negative and throws.
                                buf1 = "RT : " + ModelloRT.Trim() + new string(' ', 32 - ModelloRT.Length) + "-" + Matricola;
                                buf1 = buf1 + "-" + new string(' ', 12);
                                buf1 = buf1 + "-" + UltChiusuraEpson(Lista2);
                                Risposta = buf1;
                                break;
                            case "CMD":
                                // The CMD path is chosen from the content of scontrino.txt,
                                // compared case-insensitively. A file that matches neither set of
                                // keywords sends nothing and leaves Risposta empty.
                                string str1 = System.IO.File.ReadAllText("scontrino.txt").ToLower();
                                if (str1.ToLower().Contains("directio") || str1.ToLower().Contains("printcontentbydate") || str1.ToLower().Contains("printcontentbynumbers")) EseguiComandiEpson(Lista2, "IO");
                                else if (str1.ToLower().Contains("queryprinterstatus"))
                                {
                                    EseguiComandiEpson(Lista2, "queryPrinterStatus");
                                    // Only the first addInfo of the first item is used. The three
                                    // counters are joined with no separator.
                                    Risposta = "CMD : " + CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtFileToSend + CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtOldFileToSend + CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtFileRejected;
                                }
                                break;
                            case "CC":
                                VoidEpson(Lista2);
                                break;
                            case "V":
                            case "RS":
                                if (string.IsNullOrEmpty(Matricola))
                                    LeggiMatricolaEpson(Lista2);
                                VoidEpson(Lista2);
                                if (string.IsNullOrEmpty(Risposta))
                                {
                                    if (!string.IsNullOrEmpty(NrScontrino))
                                    {
                                        if (string.IsNullOrEmpty(Matricola))
                                            Matricola = "           ";
                                        Risposta = "Scontrino n. : " + Convert.ToInt32(NrScontrino).ToString("0000") + "-" + Convert.ToInt32(NrChiusura).ToString("0000") + "-" + Matricola.PadRight(11);
                                        SwRt.WriteLine("Finale@" + Risposta);
                                        // Epson copies use Lista2[7] as given. The PDF flag does
                                        // not add a copy here, unlike the Custom and Hydra
                                        // branches.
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
                        // Risposta is cleared again so the Ditron connection check starts from an
                        // empty state.
                        Risposta = string.Empty;
                        DitronCollegamento(Lista2);
                        if (string.IsNullOrEmpty(Risposta))
                        {
                            switch (cmd)
                            {
                                case "CG":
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
                                    // stepcomando names each RT step, so an exception message can
                                    // say which step failed.
                                    stepcomando = "clear";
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
                                        // When the command names a file as file=%27name%27, that
                                        // file is then fetched with GET on dwn/name. The 8 skipped
                                        // characters are the length of "file=%27".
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
                                            // For an INFO command, the status message has to be
                                            // numeric and is returned zero-padded to 4 digits.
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
                                        // After a sale the connection is reopened before the
                                        // serial number and the last receipt are read. Their
                                        // results are used without checking Risposta.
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
                                                // Each extra copy sends the same fixed terminal key
                                                // request. Failures are not checked and do not stop
                                                // the loop.
                                                DitronWSEsegui(Lista2, "POST", "cmd", "cmd=inp+term%3D183");
                                            }
                                        }
                                    }
                                    break;
                                default:
                                    break;
                            }
                        }
                        // The Ditron connection is closed on every path, whatever the outcome.
                        DitronClose(Lista2);
                        break;
                    default:
                        break;
                }
            }
            catch (Exception ex1)
            {
                // Any exception becomes a generic error line, followed by the step name when one
                // was set.
                Risposta = "Errore - generico :  - " + ex1.Message;
                if (!string.IsNullOrEmpty(stepcomando))
                    Risposta += " - " + stepcomando;
            }
            finally
            {
            SwRt.WriteLine("prima fine");
            // ChiusuraRT runs in all cases, including after an exception, so the result and the
            // logs are always written.
            ChiusuraRT();
            }
        }
    }
}
