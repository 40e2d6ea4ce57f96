/*
 * Drives the fiscal cash register and a plain text printer from static state shared across the
 * partial Metodi class. Command lines are collected in ComandiRegistratore, either through
 * AggiungiRigo or by StampaScontrino. The stream-based EseguiRT then sends them to a
 * RegistratoreCassaRT connection, or joins them behind the ImpostaParametri prefix and passes them
 * to RegistratoriCassaRT.exe through the string-based EseguiRT. That program's one-line output is
 * parsed into the shared RispostaRT, and an empty Risposta is the condition for the courtesy copy
 * and for refreshing printer data. ImpostaParametri has to run before the output is parsed,
 * because it sets the RTIndirizzoIP used to match printer rows when a serial is learned.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.IO.Ports;
using System.Net.NetworkInformation;
using System.Windows;
using Libreria;
using Libreria.Model;
using LibreriaModelStampe.Model;

namespace LibreriaStampe.RegistratoreCassa
{
    public static partial class Metodi
    {

        /// <summary>
        /// Command lines shared by AggiungiRigo, the stream-based EseguiRT, StampaScontrino and
        /// PrintTextFileHandler. StampaScontrino replaces this collection with a new one, which
        /// discards any lines added earlier.
        /// </summary>
        private static ObservableCollection<string> ComandiRegistratore = new ObservableCollection<string>();
        private static ObservableCollection<Scontrini> RigheScontrino = new ObservableCollection<Scontrini>();



        /// <summary>
        /// Returns a rounding only for movement type V with a non-zero TotaleDocumento and
        /// swSoloContanti set; in every other case it returns null.
        /// </summary>
        private static decimal? CalcoloArrotondamento()
        {
            Decimal Arrotondamento = -2;
            Decimal Arrotondamento2 = -1;
            Decimal Arrotondamento3 = 1;
            Decimal Arrotondamento4 = 2;

            decimal? arrot = null;
            if (TipoMovimentoRT == "V" && TotaleDocumento != 0 && swSoloContanti)
            {
                decimal xTotale = TotaleDocumento - ScontoCassa;
                // The net total in cents modulo 5 selects the value. For example, 12.33 with no
                // discount gives 1233 % 5 = 3 and returns -2, while 12.31 gives 1 and returns 1. A
                // remainder of 0, a fractional cent or a negative total matches no case and leaves
                // the result null.
                decimal YDiff = (xTotale * 100) % 5;
                switch (YDiff)
                {
                    case 1:
                    case 2:
                        arrot = YDiff;
                        break;

                    case 3:
                        arrot = Arrotondamento;
                        break;
                    case 4:
                        arrot = Arrotondamento2;
                        break;
                    case 6:
                        arrot = Arrotondamento3;
                        break;
                    case 7:
                        arrot = Arrotondamento4;
                        break;
                    case 8:
                        arrot = Arrotondamento;
                        break;
                    case 9:
                        arrot = Arrotondamento2;
                        break;
                }
            }

            return arrot;
        }

        /// <summary>
        /// Queues one command line for the register; nothing is sent until the stream-based
        /// EseguiRT runs.
        /// </summary>
        private static void AggiungiRigo(string rigo)
        {
            ComandiRegistratore.Add(rigo);
        }


        /// <summary>
        /// Sends the queued lines and returns the shared RispostaRT, which it fills along the way.
        /// When swRTCore is off, the lines are written to sw and then sent through the external
        /// program. When swRTCore is on, the lines go to RegistratoreCassaRT.CollegaRT and sw is
        /// only closed.
        /// </summary>
        private static RispostaRT EseguiRT(StreamWriter sw, LibreriaModelStampe.Model.RegistratoreCassa scontrino, string scontrinoserver)
        {
            if (RispostaRT == null) RispostaRT = new RispostaRT();

            String parametri = String.Empty;
            string comandi = String.Empty;

            // With swRTCore off, sw is written and closed before any command runs, so callers must
            // not use sw after this call.
            if (swRTCore == false)
            {
                foreach (String riga in ComandiRegistratore)
                {
                    sw.WriteLine(riga);
                }
                sw.Flush();
                sw.Close();
                sw.Dispose();
                GC.SuppressFinalize(sw);

                // For every movement type except A, D and RT, an FC operation runs first. If that
                // reply's seventh character is "1", the user is warned that the paper roll is
                // running out. Answering No returns at once with Risposta set to "Errore : Fine
                // carta", and no receipt is sent.
                if (scontrino.TipoMovimento != "A" && scontrino.TipoMovimento != "D" && scontrino.TipoMovimento != "RT")
                {
                    parametri = ImpostaParametri(scontrino, "FC", scontrinoserver); //flush degli scontrini in caso di errori
                    RispostaRT = EseguiRT(parametri, scontrino.TipoRegistratore);
                    if (!String.IsNullOrEmpty(RispostaRT.Risposta) && RispostaRT.Risposta.Substring(6, 1) == "1")
                    {
                        if (MessageBox.Show("ATTENZIONE rotolo carta in esaurimento. Continuo?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.No)
                        {
                            RispostaRT.Risposta = "Errore : Fine carta";
                            return RispostaRT;
                        }
                    }
                }
            }

            if (swRTCore == true)
            {
                // On this path sw may be null, so it is closed only when one is given.
                if (sw != null)
                {
                    sw.Flush();
                    sw.Close();
                    sw.Dispose();
                    GC.SuppressFinalize(sw);
                }

                RegistratoreCassaRT RT = new RegistratoreCassaRT();
                // For movement type RT, the stored model is cleared before connecting.
                if (scontrino.TipoMovimento == "RT") RegistratoreTelematico.RTModello = String.Empty;

                RispostaRT = RT.CollegaRT(RegistratoreTelematico, scontrino.TipoMovimento, ComandiRegistratore);

                RispostaRT.Arrotondamento = Arrotondamento; //--per aggiornare il valire dei documenti

                // Applies to CUSRT and CWSRT devices after a V, AN or RS movement whose Risposta
                // is empty. The reported serial and the first word of the reported model are
                // compared with the configured ones, and only a difference starts the printer-row
                // scan below.
                if ((RegistratoreTelematico.RTTipo == "CUSRT" || RegistratoreTelematico.RTTipo == "CWSRT") && (scontrino.TipoMovimento == "V" || scontrino.TipoMovimento == "AN" || scontrino.TipoMovimento == "RS") && String.IsNullOrEmpty(RispostaRT.Risposta))
                {
                    var Modello = String.Empty;
                    if (!String.IsNullOrEmpty(RispostaRT.Modello))
                    {
                        // For example, a Modello of "ABC 123" gives "ABC". A value that starts
                        // with a space gives an empty first word, which leaves Modello empty, so
                        // no model update happens.
                        String[] ElencoModelli = RispostaRT.Modello.Split(" ");
                        if (!String.IsNullOrEmpty(ElencoModelli[0])) Modello = ElencoModelli[0].Trim();

                        if (((!String.IsNullOrEmpty(RispostaRT.Matricola)) && (RegistratoreTelematico.RTMatricola != RispostaRT.Matricola)) || (!String.IsNullOrEmpty(Modello)) && RegistratoreTelematico.RTModello != Modello)
                        {
                            ObservableCollection<Libreria.Model.stampantiruoli> listastampanti = Libreria.Stampante.LeggiStampanti();
                            foreach (var riga in listastampanti)
                            {
                                // Printers are matched by IP address. A row is saved only when bridator
                                // serial or bridator model actually changed.
                                if (riga.RTIndirizzoIP == RegistratoreTelematico.RTIndirizzoIP)
                                {
                                    bool swAggiorna = false;
                                    if (!String.IsNullOrEmpty(RispostaRT.Matricola) && riga.RTMatricola != RispostaRT.Matricola)
                                    {
                                        riga.RTMatricola = RispostaRT.Matricola;
                                        swAggiorna = true;
                                    }
                                    if (!String.IsNullOrEmpty(Modello) && riga.RTModello != Modello)
                                    {
                                        riga.RTModello = Modello;
                                        swAggiorna = true;
                                    }
                                    if (swAggiorna) Libreria.Stampante.AggiornaMatricola(riga);
                                }
                            }
                        }
                    }
                }
            }
            else
            {
                // With swRTCore off, the parameter prefix and each queued line are joined with "|"
                // and passed as one argument; for example, prefix P with lines L1 and L2 becomes
                // "P|L1|L2".
                parametri = ImpostaParametri(scontrino, scontrino.TipoMovimento, scontrinoserver);
                comandi = parametri;
                foreach (String riga in ComandiRegistratore) comandi = comandi + "|" + riga;
                RispostaRT = EseguiRT(comandi, scontrino.TipoRegistratore);
            }

            // The courtesy copy is printed only for a sale with swCopiaCortesia set and an empty
            // Risposta after the fiscal receipt.
            if ((String.IsNullOrEmpty(RispostaRT.Risposta) || (swRTCore == true && String.IsNullOrEmpty(RispostaRT.Risposta))) && scontrino.swCopiaCortesia && scontrino.TipoMovimento == "V")
            {
                LibreriaModelStampe.Model.RegistratoreCassa scontrinocortesia = new LibreriaModelStampe.Model.RegistratoreCassa();
                Libreria.GestioneDB.CopiaProprieta(scontrino, scontrinocortesia);
                // New lists are assigned so that the courtesy lines are built apart from the
                // original receipt's lists.
                scontrinocortesia.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
                scontrinocortesia.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();

                RegistratoreCassaDettaglio registratoreCassaDettaglio = new RegistratoreCassaDettaglio();
                // When LicenzaUso is "17", the first article is placed above the courtesy header
                // and skipped in the loop below, so ListaArticoli needs at least one row.
                // Otherwise every article follows the header.
                if (Libreria.InfoGlobali.LicenzaUso == "17") scontrinocortesia.ListaArticoli.Add(scontrino.ListaArticoli[0]);

                registratoreCassaDettaglio = new RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = "";
                scontrinocortesia.ListaArticoli.Add(registratoreCassaDettaglio);
                registratoreCassaDettaglio = new RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = "SCONTRINO DI CORTESIA";
                scontrinocortesia.ListaArticoli.Add(registratoreCassaDettaglio);
                registratoreCassaDettaglio = new RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = "";
                scontrinocortesia.ListaArticoli.Add(registratoreCassaDettaglio);
                registratoreCassaDettaglio = new RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                // The closure and receipt numbers come from the fiscal response; for example,
                // closure 0012 and receipt 0034 give "Rif.DOC 0012-0034" followed by the document
                // date.
                registratoreCassaDettaglio.DescrizioneRigo = "Rif.DOC " + RispostaRT.NrChiusura + "-" + RispostaRT.NrScontrino + "   del " + scontrino.DataDocumento.Value.ToShortDateString();
                scontrinocortesia.ListaArticoli.Add(registratoreCassaDettaglio);
                registratoreCassaDettaglio = new RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = "";
                scontrinocortesia.ListaArticoli.Add(registratoreCassaDettaglio);

                // swPassa starts false only when LicenzaUso is "17", which skips exactly the first
                // article already added above.
                Boolean swPassa = false;
                if (Libreria.InfoGlobali.LicenzaUso != "17") swPassa = true;
                foreach (var riga in scontrino.ListaArticoli)
                {
                    if (swPassa) scontrinocortesia.ListaArticoli.Add(riga);
                    swPassa = true;
                }
                scontrinocortesia.TipoMovimento = "CC";

                // RispostaRT is saved before the nested RegistratoreCassa call, which prints the
                // copy as type CC, and copied back afterwards. This way the method returns the
                // values it held after the fiscal receipt.
                RispostaRT RispostaRT2 = new RispostaRT();
                Libreria.GestioneDB.CopiaProprieta(RispostaRT, RispostaRT2);
                RegistratoreCassa(scontrinocortesia);
                Libreria.GestioneDB.CopiaProprieta(RispostaRT2, RispostaRT);
            }

            return RispostaRT;
        }

        /// <summary>
        /// Builds the comma-separated prefix: register type, operation, short date, connection,
        /// model, copies, serial, pause flag and PDF flag. It also resets RTIndirizzoIP and
        /// RTPercorsoFile and writes defaults into scontrino, so the caller sees ModelloRT and
        /// NumeroCopie changed. DataDocumento must have a value.
        /// </summary>
        private static String ImpostaParametri(LibreriaModelStampe.Model.RegistratoreCassa scontrino, String tipooperazione, string scontrinoserver)
        {
            String parametri = scontrino.TipoRegistratore.ToString();

            RTIndirizzoIP = String.Empty;
            RTPercorsoFile = string.Empty;

            // An FPrinterTM register without a model gets "UDP", and a null or zero copy count
            // becomes 1.
            if (scontrino.TipoRegistratore == TipoRegistratoreCassa.RT_Stampante_FPrinterTM && String.IsNullOrEmpty(scontrino.ModelloRT)) scontrino.ModelloRT = "UDP";
            if (Libreria.FunzioniNumeriche.IsNullOrZero(scontrino.NumeroCopie)) scontrino.NumeroCopie = 1;

            parametri = parametri + "," + tipooperazione + "," + scontrino.DataDocumento.Value.ToShortDateString() + ",";
            // With an IP, the connection takes three fields, "TCP,ip,port". Without one it is a
            // single empty field, so "...,date,TCP,ip,port,model,..." becomes
            // "...,date,,model,...", two fields fewer.
            if (!String.IsNullOrEmpty(scontrino.IndirizzoIP))
            {
                parametri = parametri + "TCP," + scontrino.IndirizzoIP + "," + scontrino.PortaIndirizzoIP.ToString();
                // Stored for the output parser, which matches printer rows by this IP when a
                // serial is learned.
                RTIndirizzoIP = scontrino.IndirizzoIP;
            }

            parametri = parametri + "," + scontrino.ModelloRT;

            parametri = parametri + "," + scontrino.NumeroCopie.Value.ToString("0");

            parametri = parametri + "," + scontrino.Matricola;

            String swPAus = "N";
            if (scontrino.RTswPausaCopiaInterna == true) swPAus = "S";
            parametri = parametri + "," + swPAus;

            if (scontrino.swPdf) parametri += ",S"; else parametri += ",N";
            return parametri;
        }



        /// <summary>
        /// Runs RegistratoriCassaRT.exe with the whole string as one argument and parses bridator
        /// single-line output.
        /// </summary>
        private static RispostaRT EseguiRT(string parametri, TipoRegistratoreCassa TipoRegistratore)
        {
            // Risposta is cleared first. Any output that does not start with the CMD or Errore
            // prefix leaves it empty, which is the condition the stream-based EseguiRT checks
            // before the courtesy copy.
            if (RispostaRT == null) RispostaRT = new RispostaRT();
            RispostaRT.Risposta = String.Empty;

            Libreria.Varie.RiposizionaDirectory();

            string risposta = String.Empty;

            Process p = new Process();
            String Directoryavvio;

            // In debug mode the program is taken from its project's bin\debug folder, relative to
            // PathDebug. Otherwise it is taken from Eseguibili\RegistratoriCassaRT under the
            // current directory.
            if (Libreria.InfoGlobali.ModalitaDebug)
                Directoryavvio = Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "..\\RegistratoriCassaRT\\bin\\debug";
            else
                Directoryavvio = Environment.CurrentDirectory.ToString() + "\\Eseguibili\\RegistratoriCassaRT";
            p.StartInfo.WorkingDirectory = Directoryavvio;
            p.StartInfo.FileName = Directoryavvio + "\\RegistratoriCassaRT.exe";
            p.StartInfo.UseShellExecute = false;
            p.StartInfo.RedirectStandardOutput = true;
            // ArgumentList passes the whole string as one argument, with quoting handled by the
            // runtime, so commas, spaces and "|" separators reach the program unchanged.
            p.StartInfo.ArgumentList.Add(parametri);
            p.StartInfo.CreateNoWindow = true;
            p.Start();
            // Standard output is read to the end before WaitForExit, the order that avoids
            // blocking when the output buffer fills. CRLF pairs are removed so the reply is a
            // single line.
            risposta = p.StandardOutput.ReadToEnd().Replace("\r\n", string.Empty);
            p.WaitForExit();

            if (!String.IsNullOrEmpty(risposta))
            {
                // The reply is classified by its prefix; CMD and Errore replies are kept whole as
                // Risposta.
                if (risposta.Substring(0, 6) == "CMD : ")
                    RispostaRT.Risposta = risposta;
                else if (risposta.Substring(0, 9) == "Errore - ")
                    RispostaRT.Risposta = risposta;
                else if (risposta.Substring(0, 5) == "RT : ")
                {
                    // RT status replies use fixed columns: model 5-36, serial 38-48, last closure
                    // time 50-61 as ddMMyyHHmmss with "20" prefixed to the year, and closure
                    // number 63-66. A time of all zeros leaves DataUltimaChiusura unset.
                    RispostaRT.Modello = risposta.Substring(5, 32);
                    RispostaRT.Matricola = risposta.Substring(38, 11);
                    string xdata = risposta.Substring(50, 12);
                    if (xdata != "000000000000") RispostaRT.DataUltimaChiusura = new DateTime(Convert.ToInt32("20" + xdata.Substring(4, 2)), Convert.ToInt32(xdata.Substring(2, 2)), Convert.ToInt32(xdata.Substring(0, 2)), Convert.ToInt32(xdata.Substring(6, 2)), Convert.ToInt32(xdata.Substring(8, 2)), Convert.ToInt32(xdata.Substring(10, 2)));
                    RispostaRT.NumeroUltimaChiusura = Convert.ToInt32(risposta.Substring(63, 4));
                }
                else if (risposta.Substring(0, 15) == "Scontrino n. : ")
                {
                    // Receipt replies hold the receipt number at 15-18, the closure number at
                    // 20-23 and the serial at 25-35, each read only after a length check.
                    if (risposta.Length > 19) RispostaRT.NrScontrino = risposta.Substring(15, 4);
                    if (risposta.Length > 24) RispostaRT.NrChiusura = risposta.Substring(20, 4);
                    if (risposta.Length > 25) RispostaRT.Matricola = risposta.Substring(25, 11);

                    // A non-zero shared Arrotondamento is attached to the response.
                    if (!(Libreria.FunzioniNumeriche.IsNullOrZero(Arrotondamento))) RispostaRT.Arrotondamento = Arrotondamento;

                    // When no serial is known yet, the reported one is kept in RTMatricola. It is
                    // then saved on printer rows that have no serial and whose IP equals
                    // RTIndirizzoIP; when no IP is recorded, no row changes.
                    if (String.IsNullOrEmpty(RTMatricola))
                    {
                        if (risposta.Length > 25)
                        {
                            RTMatricola = risposta.Substring(25, 11);
                            ObservableCollection<Libreria.Model.stampantiruoli> listastampanti = Libreria.Stampante.LeggiStampanti();
                            foreach (var riga in listastampanti)
                            {
                                if (String.IsNullOrEmpty(riga.RTMatricola))
                                {
                                    if (!String.IsNullOrEmpty(RTIndirizzoIP) && riga.RTIndirizzoIP == RTIndirizzoIP) riga.RTMatricola = RTMatricola;
                                    if (!String.IsNullOrEmpty(riga.RTMatricola)) Libreria.Stampante.AggiornaMatricola(riga);
                                }
                            }
                        }
                    }
                }
            }

            Libreria.Varie.RiposizionaDirectory();
            return RispostaRT;
        }

        /// <summary>
        /// Prints a 39-column text receipt on the default printer. It rebuilds ComandiRegistratore
        /// with the receipt text, discarding any queued commands, and PrintTextFileHandler then
        /// draws it.
        /// </summary>
        public static void StampaScontrino(LibreriaModelStampe.Model.RegistratoreCassa scontrino)
        {
            ComandiRegistratore = new ObservableCollection<string>();
            String riga = String.Empty;
            decimal xtotpezzi = 0;

            riga = "=======================================";
            ComandiRegistratore.Add(riga);
            riga = "Articolo              Qta   P.UN   TOT.";
            ComandiRegistratore.Add(riga);
            riga = "=======================================";
            ComandiRegistratore.Add(riga);

            foreach (var rigoscontrino in scontrino.ListaArticoli)
            {
                // Each description is cut or padded to 21 characters, followed by a space.
                if (rigoscontrino.DescrizioneRigo.Length > 21)
                    riga = rigoscontrino.DescrizioneRigo.Substring(0, 21) + " ";
                else
                    riga = Libreria.FunzioniStringhe.PadRight(rigoscontrino.DescrizioneRigo, 21) + " ";

                // Rows of type C print only the description. Other rows add the quantity (3 wide),
                // then the unit price and total (6 wide each). For example, "PENNA" with 2 at 1.50
                // gives the padded description, "  2 ", "  1.50 " and "  3.00", 39 characters like
                // the header.
                if (rigoscontrino.TipoRigo != "C")
                {
                    riga = riga + Libreria.FunzioniStringhe.PadLeft(rigoscontrino.Quantita.ToString("##0"), 3) + " ";

                    if (rigoscontrino.TipoRigo != "R")
                    {
                        riga = riga + Libreria.FunzioniStringhe.PadLeft(rigoscontrino.PrezzoUnitario.ToString("##0.00"), 6) + " ";
                        riga = riga + Libreria.FunzioniStringhe.PadLeft(rigoscontrino.Totale.ToString("##0.00"), 6);
                    }
                    else
                    {
                        // Amounts on R rows are multiplied by -1, so amounts stored as negative
                        // print as positive, followed by "Reso" past column 39.
                        riga = riga + Libreria.FunzioniStringhe.PadLeft((rigoscontrino.PrezzoUnitario * -1).ToString("##0.00"), 6) + " ";
                        riga = riga + Libreria.FunzioniStringhe.PadLeft((rigoscontrino.Totale * -1).ToString("##0.00"), 6);
                        riga = riga + "Reso";
                    }
                }
                ComandiRegistratore.Add(riga);

                // Every row's quantity counts toward the piece total, type C rows included.
                xtotpezzi = xtotpezzi + rigoscontrino.Quantita;
            }

            riga = "=======================================";
            ComandiRegistratore.Add(riga);
            // Format "###" renders a zero count as an empty string, so a receipt with no pieces
            // shows blanks in that field.
            riga = "N.Pezzi " + Libreria.FunzioniStringhe.PadLeft(xtotpezzi.ToString("###"), 3) + "        TOTALE DOC.  " + Libreria.FunzioniStringhe.PadLeft(scontrino.TotaleDocumento.ToString("####.00"), 7);
            ComandiRegistratore.Add(riga);

            riga = "=======================================";
            ComandiRegistratore.Add(riga);

            // printFont is shared static state read by the handler; a monospaced font keeps the
            // padded columns aligned.
            printFont = new Font("Courier NEW", 8, System.Drawing.FontStyle.Bold);

            PrintDocument pd2 = new PrintDocument();
            pd2.PrintPage += new PrintPageEventHandler(PrintTextFileHandler);
            pd2.PrinterSettings.Copies = 1;
            // Print raises PrintPage, and the handler draws whatever ComandiRegistratore holds at
            // that moment.
            pd2.Print();
        }
    
        /// <summary>
        /// Draws the lines of ComandiRegistratore, one under the other, in printFont on one page.
        /// </summary>
        private static void PrintTextFileHandler(object sender, PrintPageEventArgs ppeArgs)
        {
            Graphics g = ppeArgs.Graphics;
            float yPos = 0;
            int riga = 0;
            foreach (string row in ComandiRegistratore)
            {
                // Each line is placed one font height below the previous one, starting at the
                // top-left corner. HasMorePages is never set, so everything goes on a single page,
                // and lines beyond the page height fall outside it.
                yPos = riga * printFont.GetHeight(g);
                g.DrawString(row, printFont, Brushes.Black, 0, yPos, new StringFormat());
                riga++;
            }
        }
}
}
