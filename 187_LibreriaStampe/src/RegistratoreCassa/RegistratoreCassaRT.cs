/*
 * Drives fiscal receipt printers of five kinds, chosen by RTTipo. "CUSRT" uses a CeFCom socket
 * session, while "CWSRT", "OLIRT", "HWSRT" and "EPSRT" exchange XML or command strings over HTTP.
 * CollegaRT is the only entry point: it copies the register settings, opens an append-mode log,
 * pings the device, dispatches the operation code to that type's helpers, then logs the outcome
 * and closes the log. Helpers pass results through instance members rather than return values:
 * RispostaRT.Risposta is the error channel (empty means success), RispostaDatiRT holds the last
 * reply payload, and swFineCarta and StatoRicevuta carry paper and receipt state between send
 * loops and roll-change dialogs. Each step therefore has to test Risposta and read RispostaDatiRT
 * before the next command overwrites them.
 */
using LibreriaModelStampe.Model;
using Custom.CeFCom;
using System;
using System.IO;
using System.Windows;
using System.Collections.Generic;
using System.Net;
using System.Collections.ObjectModel;
using System.Linq;
using System.Xml;
using System.Text;
using System.Threading;

namespace LibreriaStampe.RegistratoreCassa
{
    public class RegistratoreCassaRT
    {
        #region CustomRT

        /// <summary>
        /// CeFCom session used only by the CUSRT helpers. CollegamentoCustom creates a new instance
        /// on every connect, including the reconnect inside CambioRotoloCustom. ChiudiCustom closes
        /// it at the end of the CUSRT case. Because it is a public field on a reusable instance, it
        /// can still reference the session from an earlier call.
        /// </summary>
        public CeFCom CUSRT;
        #endregion

        /// <summary>
        /// Settings for the current call, held in a new RT that CopiaProprieta fills from the
        /// caller's object. Later assignments land on this instance and not on the caller's object,
        /// such as the roll-change helpers raising RTNumeroCopie to 2. The copy loops further down
        /// in the same call read that raised value.
        /// </summary>
        public RT RegistratoreTelematico { get; set; } = null!;
        /// <summary>
        /// Folder that holds logrt.txt. It is recomputed from the working directory on every
        /// CollegaRT call and created when missing.
        /// </summary>
        public string PercorsoComandi { get; set; } = null!;
        /// <summary>
        /// Log writer that CollegaRT opens in append mode for every operation except "D".
        /// ChiusuraRT flushes and disposes it. EseguiWSCustom and EseguiWSEpson write to it on
        /// errors, so they expect it to be open, and EseguiWSCustom skips writing for "D" itself.
        /// </summary>
        public StreamWriter SwLogRt { get; set; } = null!;
        /// <summary>
        /// Object returned to the caller. Its Risposta text is the shared error slot: helpers fill
        /// it instead of throwing, and an empty value after a step means the step succeeded.
        /// Several helpers clear it at their start, so a caller that must keep an earlier error
        /// saves it and puts it back.
        /// </summary>
        public RispostaRT RispostaRT { get; set; } = null!;

        /// <summary>
        /// A double-quote character, used to build XML attribute values and the "non implementata"
        /// message.
        /// </summary>
        public string Quote { get; set; } = null!;
        /// <summary>
        /// Raw payload of the most recent reply. ComandiCustom clears it before each command, and
        /// the XML readers overwrite it, so it has to be consumed before the next request. Many
        /// parsers read fixed character positions from it, so a shorter payload makes Substring
        /// throw.
        /// </summary>
        public string RispostaDatiRT { get; set; } = null!;
        /// <summary>
        /// Holds "S" or "N". Only ImpostaPausaRtCustom assigns it, during the CUSRT connect. The
        /// CUSRT and CWSRT copy loops wait five seconds before reprinting when it is "S". In the
        /// CWSRT branch it therefore holds whatever an earlier CUSRT call on this instance left, or
        /// null.
        /// </summary>
        public string swPausaCopiaInterna { get; set; } = null!;


        /// <summary>
        /// Paper-out flag shared by the send loops and the roll-change helpers. The loops are
        /// written as while (!swFineCarta). After a clean pass they set it to true just to leave
        /// the loop, so true means either "paper ran out" or "finished", depending on where it is
        /// read. CollegaRT clears it at the start of every call.
        /// </summary>
        public bool swFineCarta { get; set; }

        /// <summary>
        /// Receipt progress code from the last status read. It comes from receiptStep for CWSRT,
        /// from the fourth printerStatus character for EPSRT, from the first reply character of
        /// "X/" for HWSRT, and from the GETFISSTATUS extraInfo for OLIRT. The roll-change helpers
        /// compare it with fixed values to decide whether to reset the open document.
        /// </summary>
        public string StatoRicevuta { get; set; } = null!;
        /// <summary>
        /// Runs one operation on the register described by registratoretelematico and returns the
        /// filled RispostaRT. operazione selects the action from codes such as "PING", "CG", "RG",
        /// "D", "A", "IC", "FC", "AN", "RT", "CMD", "V", "RS", "CC", "PDF" and "CPDF". Each RTTipo
        /// supports its own subset, and an unknown code produces a "non implementata" error.
        /// elencocomandi holds device lines prepared by the caller, and several cases read it at
        /// fixed indices, so its layout must match the operation. An RTTipo outside the five
        /// handled ones does nothing after the ping and returns with an empty Risposta.
        /// </summary>
        public RispostaRT CollegaRT(RT registratoretelematico, string operazione, ObservableCollection<string> elencocomandi)
        {
            // Removes these files from the working directory, when they exist, at the start of
            // every call and before any device is contacted. The deletes run outside any try
            // block, so an IOException here, for example a file still in use, propagates to the
            // caller.
            if (System.IO.File.Exists("command.cfg")) System.IO.File.Delete("command.cfg");
            if (System.IO.File.Exists("command.inip")) System.IO.File.Delete("command.inip");
            if (System.IO.File.Exists("SF20_NET.dll")) System.IO.File.Delete("SF20_NET.dll");
            if (System.IO.File.Exists("CeFdll.dll")) System.IO.File.Delete("CeFdll.dll");
            if (System.IO.File.Exists("CeFNET.dll")) System.IO.File.Delete("CeFNET.dll");
            if (System.IO.File.Exists("CeNComLayer.dll")) System.IO.File.Delete("CeNComLayer.dll");

            // Later writes to the settings, such as RTNumeroCopie set by a roll change, go to this
            // new instance. The caller's RT object is not the one being assigned.
            RegistratoreTelematico = new RT();
            Libreria.GestioneDB.CopiaProprieta<RT, RT>(registratoretelematico, RegistratoreTelematico);
            // In debug mode the folder is found through PathDebug and Framework relative to the
            // working directory. Otherwise it sits under Eseguibili\RegistratoriCassaRT in the
            // working directory.
            if (Libreria.InfoGlobali.ModalitaDebug)
                PercorsoComandi = Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "..\\RegistratoriCassaRT\\bin\\debug" + Libreria.InfoGlobali.Framework;
            else
                PercorsoComandi = Environment.CurrentDirectory.ToString() + "\\\\Eseguibili\\\\RegistratoriCassaRT\\";

            // The folder must exist before the StreamWriter below opens logrt.txt inside it.
            if (!Directory.Exists(PercorsoComandi))
                Directory.CreateDirectory(PercorsoComandi);

            // One log file is shared by all calls and grows over time, since it is always opened
            // with append set to true.
            string percorsofilelogrt = PercorsoComandi + "\\logrt.txt";

            // Operation "D" runs with no log. SwLogRt keeps its previous, already-closed writer,
            // and ChiusuraRT and EseguiWSCustom both skip writing for "D".
            if (operazione != "D")
            {
                SwLogRt = new StreamWriter(percorsofilelogrt, true);
                // Each call writes a header line, the operation code and every command line, so
                // the device reply logged by ChiusuraRT can be matched to what was sent.
                SwLogRt.WriteLine("Inizio collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                SwLogRt.WriteLine("Operazione : " + operazione);
                for (int i = 0; i < elencocomandi.Count(); i++)
                {
                    SwLogRt.WriteLine(elencocomandi[i]);
                }
            }
            Quote = "\"";
            // A fresh result object per call. Serial number and model start from the configured
            // values, and the connect and read helpers fill them from the device only when they
            // are empty.
            RispostaRT = new();
            RispostaRT.Matricola = RegistratoreTelematico.RTMatricola;
            RispostaRT.Modello = RegistratoreTelematico.RTModello;
            if (!string.IsNullOrEmpty(RispostaRT.Matricola))
                RispostaRT.Matricola = RispostaRT.Matricola.Trim();
            // Cleared here because the instance can be reused across calls, and the send loops run
            // only while swFineCarta is false.
            swFineCarta = false;
            StatoRicevuta = string.Empty;
            if (RegistratoreTelematico.swPDF && (operazione == "V" || operazione == "AN" || operazione == "RS"))
            {
                // For registers with swPDF, sales, voids and returns get a numeric code. It is
                // built from the last two year digits, the two-digit Sezionale and a five-digit
                // "CSE" counter. Example: year 2024, Sezionale 3 and counter 125 give "24" + "03"
                // + "00125", which is 240300125. A counter above 99999 adds digits, and the result
                // can then exceed int.MaxValue and make Convert.ToInt32 throw.
                int codicescontrino = Libreria.Varie.GetNumerazione("CSE", 0, 0, RegistratoreTelematico.DataDocumento.Year, 0);
                RispostaRT.CodiceScontrino = System.Convert.ToInt32(RegistratoreTelematico.DataDocumento.Year.ToString("0000").Substring(2, 2) + RegistratoreTelematico.Sezionale.ToString("00") + codicescontrino.ToString("00000"));
            }

            // Every operation, including PING, first checks that the printer answers an ICMP ping.
            // A printer that blocks ping is reported as disconnected even if bridator HTTP or socket
            // port works.
            if (!ControlloCollegaamento())
            {
                RispostaRT.Risposta = "Errore - Problema collegamento RT - Verificare collegamento rete";
                ChiusuraRT(operazione);
                return RispostaRT;
            }
            else if (operazione == "PING")
            {
                ChiusuraRT(operazione);
                return RispostaRT;
            }

            // Each branch handles its own operation codes and leaves its outcome in RispostaRT.
            // ChiusuraRT after the switch writes the log for every branch.
            switch (RegistratoreTelematico.RTTipo)
            {
                // The CeFCom session is opened first. If opening fails, the break leaves the whole
                // RTTipo switch, so the operation is skipped and ChiudiCustom at the end of this
                // case is not called.
                case "CUSRT":
                    CollegamentoCustom();
                    if (!string.IsNullOrEmpty(RispostaRT.Risposta)) break;
                    switch (operazione)
                    {
                        // CG, RG, D and A send the caller's lines through LeggiCMDCustom. Before
                        // sending, that helper checks for an open receipt and for paper.
                        case "CG":
                            LeggiCMDCustom(elencocomandi, "CG");
                            break;
                        case "RG":
                            LeggiCMDCustom(elencocomandi, "RG");
                            break;
                        case "D":
                            LeggiCMDCustom(elencocomandi, "D");
                            break;
                        case "A":
                            LeggiCMDCustom(elencocomandi, "A");
                            break;
                        // Sends the first two lines one at a time, each as its own command, with a
                        // ten-second pause between them. The second line is sent only if the first
                        // succeeded. Further elements are ignored.
                        case "IC":
                            ComandiCustom(elencocomandi[0]);
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                Thread.Sleep(10000);
                                ComandiCustom(elencocomandi[1]);
                            };
                            break;
                        // LeggiCMDCustom leaves the payload of the last command in RispostaDatiRT.
                        // Any value other than "00000" is reported as "CMD : " followed by its
                        // third character, so "00100" gives "CMD : 1".
                        case "FC":
                            LeggiCMDCustom(elencocomandi, "FC");
                            if (!string.IsNullOrEmpty(RispostaDatiRT) && RispostaDatiRT != "00000")
                                RispostaRT.Risposta = "CMD : " + RispostaDatiRT.Substring(2, 1);
                            break;
                        // The void runs as three AnnulloResoCustom calls on the caller's first
                        // line with suffixes 9, 8 and 1. Each later call runs only when the
                        // previous one answered "1" without error. Any other answer ends the
                        // chain: "0" and "2" become errors inside AnnulloResoCustom, while other
                        // values stop it silently. After the third call succeeds, the new receipt
                        // numbers are read back.
                        case "AN":
                            AnnulloResoCustom(elencocomandi[0] + "9");
                            swFineCarta = false;
                            if (string.IsNullOrEmpty(RispostaRT.Risposta) && RispostaDatiRT == "1")
                            {
                                AnnulloResoCustom(elencocomandi[0] + "8");
                                if (string.IsNullOrEmpty(RispostaRT.Risposta) && RispostaDatiRT == "1")
                                {
                                    AnnulloResoCustom(elencocomandi[0] + "1");
                                    if (string.IsNullOrEmpty(RispostaRT.Risposta) && RispostaDatiRT == "1")
                                        LeggiDatiScontrinoCustom();
                                }
                            }
                            break;
                        // Two reads. The "1106" payload is parsed as DDMMYYhhmmss into
                        // DataUltimaChiusura. The first four digits of the "1104" payload then
                        // become NumeroUltimaChiusura.
                        case "RT":
                            ComandiCustom("1106");
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                // Example: a payload "150324103000" gives day 15, month 03 and
                                // year 2000 + 24, at 10:30:00. A payload shorter than twelve
                                // digits, or one with non-digits, throws here.
                                RispostaRT.DataUltimaChiusura = new DateTime(2000 + System.Convert.ToInt32(RispostaDatiRT.Substring(4, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(2, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(0, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(6, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(8, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(10, 2)));
                                ComandiCustom("1104");
                                if (string.IsNullOrEmpty(RispostaRT.Risposta)) RispostaRT.NumeroUltimaChiusura = System.Convert.ToInt32(RispostaDatiRT.Substring(0, 4));
                            }
                            break;
                        // For CMD even a successful reply lands in Risposta, prefixed "CMD : ". A
                        // command that returns no payload leaves Risposta empty.
                        case "CMD":
                            LeggiCMDCustom(elencocomandi, "CMD");
                            if (!string.IsNullOrEmpty(RispostaDatiRT)) RispostaRT.Risposta = "CMD : " + RispostaDatiRT;
                            break;
                        // V and RS share this path. RS first repeats the three-step check used by
                        // AN on the first line and then skips the first two lines. V sends the
                        // whole list. After printing, the receipt numbers are read, and when
                        // RTNumeroCopie is above 1 the copies are printed with "4007".
                        case "V":
                        case "RS":
                            int indice = 0;
                            if (operazione == "RS")
                            {
                                indice = 2;
                                AnnulloResoCustom(elencocomandi[0] + "9");
                                if (string.IsNullOrEmpty(RispostaRT.Risposta) && RispostaDatiRT == "1")
                                {
                                    AnnulloResoCustom(elencocomandi[0] + "8");
                                    if (string.IsNullOrEmpty(RispostaRT.Risposta) && RispostaDatiRT == "1")
                                        AnnulloResoCustom(elencocomandi[0] + "1");
                                }
                            }

                            // The receipt is sent only if the RS checks left no error. A check
                            // that answered something other than "1" without setting an error
                            // still lets the return go ahead.
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                ObservableCollection<string> elencocomandits = new();
                                // Builds a new list from index indice onward: 0 for a sale, 2 for
                                // a return. The caller's collection is left unchanged.
                                for (int i = indice; i < elencocomandi.Count(); i++)
                                {
                                    elencocomandits.Add(elencocomandi[i]);
                                }
                                LeggiCMDCustom(elencocomandits, operazione);
                                if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                {
                                    LeggiDatiScontrinoCustom();
                                    if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                    {
                                        // The count defaults to one, and a null or zero
                                        // RTNumeroCopie keeps it at one. Example: RTNumeroCopie 3
                                        // runs the loop for i = 1 and i = 2, printing two extra
                                        // copies.
                                        int nrcopie = 1;
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero((RegistratoreTelematico.RTNumeroCopie)))
                                            nrcopie = RegistratoreTelematico.RTNumeroCopie ?? 1;
                                        if (nrcopie > 1)
                                        {
                                            // The optional pause gives the printer time after the
                                            // original receipt before the first reprint.
                                            if (swPausaCopiaInterna == "S") Thread.Sleep(5000);
                                            for (int i = 1; i < nrcopie; i++)
                                            {
                                                ComandiCustom("4007");
                                                // A copy failure is shown to the user and then
                                                // cleared. The sale is still reported as successful,
                                                // and the remaining copies are skipped.
                                                if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                                                {
                                                    MessageBox.Show("Errore stampa copia " + RispostaRT.Risposta, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                                    RispostaRT.Risposta = string.Empty;
                                                    break;
                                                }
                                            }
                                        }
                                    }
                                }
                                else
                                {
                                    // ResetDocumentoCustom goes through ComandiCustom, which
                                    // clears Risposta first. The failure text is saved and
                                    // restored so the caller still sees why the receipt failed.
                                    string rispostarttemporaneo = RispostaRT.Risposta;
                                    ResetDocumentoCustom();
                                    RispostaRT.Risposta = rispostarttemporaneo;
                                }
                            }
                            break;
                        case "CC":
                            LeggiCMDCustom(elencocomandi, "CC");
                            break;
                        case "PDF":
                            {
                                ScaricoPDFCustom(elencocomandi);
                                break;
                            }
                        case "CPDF":
                            {
                                CancellaPDFCustom(elencocomandi);
                                break;
                            }

                        default:
                            RispostaRT.Risposta = "Errore - Funzione " + Quote + operazione + Quote + "non implementata";
                            break;
                    }
                    // With swrisposta set to false, a close error does not replace the operation's
                    // result.
                    ChiudiCustom(false);
                    break;
                // CWSRT sends XML over HTTP through EseguiWSCustom, so there is no session to open
                // or close. Each request stands alone.
                case "CWSRT":
                    switch (operazione)
                    {
                        case "CG":
                            LeggiCMDCustomWS(elencocomandi, "CG");
                            break;
                        case "RG":
                            LeggiCMDCustomWS(elencocomandi, "RG");
                            break;
                        // D goes straight to EseguiWSCustom, without the open-receipt or paper
                        // checks. The returned document is ignored and only Risposta reports the
                        // outcome.
                        case "D":
                            EseguiWSCustom(elencocomandi, "D");
                            break;
                        case "A":
                            LeggiCMDCustomWS(elencocomandi, "A");
                            break;
                        // Sends elements 0 to 3 as one request and, after ten seconds, element 0
                        // with elements 4 to 6 as a second request. Both go through
                        // LeggiCMDCustomWS with the "CMD" function. The list must have at least
                        // seven elements.
                        case "IC":
                            ObservableCollection<string> elencocm = new();
                            elencocm.Add(elencocomandi[0]); ;
                            elencocm.Add(elencocomandi[1]);
                            elencocm.Add(elencocomandi[2]);
                            elencocm.Add(elencocomandi[3]);
                            LeggiCMDCustomWS(elencocm, "CMD");
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                Thread.Sleep(10000);
                                elencocm = new();
                                elencocm.Add(elencocomandi[0]);
                                elencocm.Add(elencocomandi[4]);
                                elencocm.Add(elencocomandi[5]);
                                elencocm.Add(elencocomandi[6]);
                                LeggiCMDCustomWS(elencocm, "CMD");
                            }
                            break;
                        // CtrCartaCustomWS returns "0" when paper is present and "1" when the roll
                        // has to be changed. The value is shown as "CMD : " text.
                        case "FC":
                            RispostaRT.Risposta = "CMD : " + CtrCartaCustomWS();
                            break;
                        // A check request ("ANC") is sent first. For functions other than V, AN
                        // and RS, LeggiCMDCustomWS stores responseBuf in RispostaDatiRT. A value
                        // of "0" or "2" becomes an error. Any other value leads to the void
                        // itself, built from elements 0 and 1, an optional dematerializedOn line
                        // for PDF registers, element 2 with one character changed, and the
                        // remaining elements.
                        case "AN":
                            LeggiCMDCustomWS(elencocomandi, "ANC");
                            swFineCarta = false;
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                if (RispostaDatiRT == "0") RispostaRT.Risposta = "Errore - annullamento : Doc memorizzato su altro RT";
                                else if (RispostaDatiRT == "2") RispostaRT.Risposta = "Errore - annullamento : Operazione non permessa";
                                else
                                {
                                    ObservableCollection<string> elencocmds = new();
                                    elencocmds.Add(elencocomandi[0]);
                                    elencocmds.Add(elencocomandi[1]);
                                    if (RegistratoreTelematico.swPDF)
                                        elencocmds.Add("   <dematerializedOn/>");
                                    // Replaces the single character at index 128 with "0". Element
                                    // 2 must be at least 129 characters long, or Substring throws.
                                    // Example: a 200-character line keeps characters 0 to 127 and
                                    // 129 to 199 around the new "0".
                                    elencocmds.Add(elencocomandi[2].Substring(0, 128) + "0" + elencocomandi[2].Substring(129));
                                    for (int i = 3; i < elencocomandi.Count(); i++)
                                    {
                                        elencocmds.Add(elencocomandi[i]);
                                    }
                                    LeggiCMDCustomWS(elencocmds, "AN");
                                }
                            }
                            // If the model is still unknown after a successful void, it is queried
                            // from the device. The saved Risposta, empty at this point, is put
                            // back so a failed model query cannot turn the void into an error.
                            if (string.IsNullOrEmpty(RispostaRT.Risposta) && string.IsNullOrEmpty(RispostaRT.Modello))
                            {
                                string temporisp = RispostaRT.Risposta;
                                LeggiModelloEpson();
                                RispostaRT.Risposta = temporisp;
                            }
                            break;
                        // LeggiRTCustomWS reads the model and the closure number. It leaves the
                        // directIO "1106" responseBuf in RispostaDatiRT, which is then parsed as
                        // DDMMYYhhmmss, as in the CUSRT branch.
                        case "RT":
                            LeggiRTCustomWS();
                            if (string.IsNullOrEmpty(RispostaRT.Risposta)) RispostaRT.DataUltimaChiusura = new DateTime(2000 + System.Convert.ToInt32(RispostaDatiRT.Substring(4, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(2, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(0, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(6, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(8, 2)), System.Convert.ToInt32(RispostaDatiRT.Substring(10, 2)));
                            break;
                        // As in the CUSRT branch, a non-empty payload is reported through Risposta
                        // with the "CMD : " prefix.
                        case "CMD":
                            LeggiCMDCustomWS(elencocomandi, "CMD");
                            if (!string.IsNullOrEmpty(RispostaDatiRT)) RispostaRT.Risposta = "CMD : " + RispostaDatiRT;
                            break;
                        // LeggiVerificaStornoCustomWS checks that the original receipt can be
                        // refunded. When the device answers "1", it sends the return.
                        case "RS":
                            LeggiVerificaStornoCustomWS(elencocomandi, "RS");
                            if (string.IsNullOrEmpty(RispostaRT.Risposta) && string.IsNullOrEmpty(RispostaRT.Modello))
                            {
                                string temporisp = RispostaRT.Risposta;
                                LeggiModelloEpson();
                                RispostaRT.Risposta = temporisp;
                            }
                            break;
                        case "CC":
                            LeggiCMDCustomWS(elencocomandi, "CC");
                            break;
                        // Prints the sale, then prints copies with RistampaScontrinoCustomWS. If
                        // the sale fails, the printer is reset with resetPrinter and the failure
                        // text is kept, as in the CUSRT branch.
                        case "V":
                            LeggiCMDCustomWS(elencocomandi, "V");
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                int nrcopie = 1;
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero((RegistratoreTelematico.RTNumeroCopie)))
                                    nrcopie = RegistratoreTelematico.RTNumeroCopie ?? 1;
                                // PDF registers always reprint at least once. Example: swPDF with
                                // RTNumeroCopie null gives nrcopie 1, which is raised to 2, so the
                                // loop runs once.
                                if (RegistratoreTelematico.swPDF && nrcopie == 1) nrcopie = 2;
                                if (nrcopie > 1)
                                {
                                    if (swPausaCopiaInterna == "S") Thread.Sleep(5000);
                                    for (int i = 1; i < nrcopie; i++)
                                    {
                                        RistampaScontrinoCustomWS();
                                        if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                                        {
                                            MessageBox.Show("Errore stampa copia " + RispostaRT.Risposta, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                            RispostaRT.Risposta = string.Empty;
                                            break;
                                        }
                                    }
                                }
                            }
                            else
                            {
                                // ResetDocumentoCustomWS posts through EseguiWSCustom, which
                                // clears Risposta. The failure text is saved around the call.
                                string rispostarttemporaneo = RispostaRT.Risposta;
                                ResetDocumentoCustomWS();
                                RispostaRT.Risposta = rispostarttemporaneo;
                            }

                            // The model is looked up only after a successful sale and only when it
                            // is still unknown. The empty Risposta is restored afterwards.
                            if (string.IsNullOrEmpty(RispostaRT.Risposta) && string.IsNullOrEmpty(RispostaRT.Modello))
                            {
                                string temporisp = RispostaRT.Risposta;
                                LeggiModelloEpson();
                                RispostaRT.Risposta = temporisp;
                            }
                            break;
                        case "PDF":
                            {
                                ScaricoPDFCustomWS(elencocomandi);
                                break;
                            }
                        case "CPDF":
                            {
                                CancellaPDFCustomWS(elencocomandi);
                                break;
                            }

                        default:
                            RispostaRT.Risposta = "Errore - Funzione " + Quote + operazione + Quote + "non implementata";
                            break;
                    }
                    break;
                // OLIRT wraps commands in EcrTickets and posts them through EseguiWSOlivettiWS.
                // Unlike the other HTTP branches, the send helper runs no paper loop.
                case "OLIRT":
                    switch (operazione)
                    {
                        case "CG":
                            EseguiComandiOlivettiWS(elencocomandi, "CG");
                            break;
                        case "RG":
                            EseguiComandiOlivettiWS(elencocomandi, "RG");
                            break;
                        case "D":
                            EseguiComandiOlivettiWS(elencocomandi, "D");
                            break;
                        case "A":
                            EseguiComandiOlivettiWS(elencocomandi, "A");
                            break;
                        case "FC":
                            RispostaRT.Risposta = "CMD : " + CtrCartaOlivettiWS();
                            break;
                        // The first line packs the original receipt: four closure digits, four
                        // receipt digits and eight date characters. Example: "0012003415032024"
                        // gives closure "0012", receipt "0034" and date "15032024". These values
                        // feed the DOCNUM and DOCDATE of the check requests.
                        case "AN":
                            RispostaRT.NrChiusura = elencocomandi[0].Substring(0, 4);
                            RispostaRT.NrScontrino = elencocomandi[0].Substring(4, 4);
                            RispostaRT.DataScontrino = elencocomandi[0].Substring(8, 8);
                            // The second line supplies the serial number only when it is exactly
                            // eleven characters long and no serial is known yet.
                            if (elencocomandi[1] != null && elencocomandi[1].Length == 11 && string.IsNullOrEmpty(RispostaRT.Matricola)) RispostaRT.Matricola = elencocomandi[1];
                            // The check runs with OPTYPE 4. A "0" or "1" sends the void with
                            // OPTYPE 1, and a "0" from that call leads to reading the new receipt.
                            // A "2" or "3" becomes a specific error. Any other value ends with no
                            // error and no void.
                            LeggiVerificaAnnulloOlivettiWS("4");
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                if (RispostaDatiRT == "0" || RispostaDatiRT == "1")
                                {
                                    LeggiVerificaAnnulloOlivettiWS("1");
                                    if (string.IsNullOrEmpty(RispostaRT.Risposta) && RispostaDatiRT == "0")
                                        LeggiScontrinoOlivettiWS();
                                }
                                else if (RispostaDatiRT == "2") RispostaRT.Risposta = "Errore - Operazione non consentita. Documento annullato";
                                else if (RispostaDatiRT == "3") RispostaRT.Risposta = "Errore - Operazione non consentita. Data valida ma documento non presente";

                            }
                            break;
                        // Reads serial, model and release first, then the closure number and date.
                        // The second read runs only if the first succeeded.
                        case "RT":
                            LeggiMatricolaOlivettiWS();
                            if (string.IsNullOrEmpty(RispostaRT.Risposta)) LeggiChiusuraOlivettiWS();
                            break;
                        // EseguiWSOlivettiWS copies the whole raw response text into Risposta when
                        // the function is "CMD".
                        case "CMD":
                            EseguiComandiOlivettiWS(elencocomandi, "CMD");
                            break;
                        case "CC":
                            EseguiComandiOlivettiWS(elencocomandi, "CC");
                            break;
                        // After a sale, LeggiScontrinoOlivettiWS fills serial, closure, receipt
                        // number and date from a second request.
                        case "V":
                            EseguiComandiOlivettiWS(elencocomandi, "V");
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                LeggiScontrinoOlivettiWS();
                            break;
                        // The input layout is the same as for AN. The return is checked with
                        // E_RETGOODS_RT OPTYPE 4. On "0" or "1", the lines from index 2 onward are
                        // sent as the return and the new receipt is read.
                        case "RS":
                            RispostaRT.NrChiusura = elencocomandi[0].Substring(0, 4);
                            RispostaRT.NrScontrino = elencocomandi[0].Substring(4, 4);
                            RispostaRT.DataScontrino = elencocomandi[0].Substring(8, 8);
                            if (elencocomandi[1] != null && elencocomandi[1].Length == 11 && string.IsNullOrEmpty(RispostaRT.Matricola)) RispostaRT.Matricola = elencocomandi[1];
                            LeggiVerificaStornoOlivettiWS();
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                if (RispostaDatiRT == "0" || RispostaDatiRT == "1")
                                {
                                    ObservableCollection<string> elencocmd = new();
                                    for (int i = 2; i < elencocomandi.Count(); i++)
                                    {
                                        elencocmd.Add(elencocomandi[i]);
                                    }
                                    EseguiComandiOlivettiWS(elencocmd, "Storno");
                                    if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                        LeggiScontrinoOlivettiWS();
                                }
                                else if (RispostaDatiRT == "2") RispostaRT.Risposta = "Errore - Operazione non consentita. Documento annullato";
                                else if (RispostaDatiRT == "3") RispostaRT.Risposta = "Errore - Operazione non consentita. Data valida ma documento non presente";
                            }
                            break;
                        default:
                            RispostaRT.Risposta = "Errore - Funzione " + Quote + operazione + Quote + "non implementata";
                            break;
                    }
                    break;
                // HWSRT sends each command line as its own HTTP GET through HydraWSEsegui.
                // HydraWSEseguiCMD adds the paper checks and the resend loop.
                case "HWSRT":
                    switch (operazione)
                    {
                        case "CG":
                            HydraWSEseguiCMD(elencocomandi, "CG");
                            break;
                        case "RG":
                            HydraWSEseguiCMD(elencocomandi, "RG");
                            break;
                        case "D":
                            HydraWSEseguiCMD(elencocomandi, "D");
                            break;
                        case "A":
                            HydraWSEseguiCMD(elencocomandi, "A");
                            break;
                        case "FC":
                            RispostaRT.Risposta = "CMD : " + CtrCartaHYdraWS();
                            break;
                        // For PDF registers, an "I/" line with the nine-digit CodiceScontrino is
                        // inserted at the front of the caller's own collection. Example: 240300125
                        // gives "I/240300125/0".
                        case "AN":
                            if (RegistratoreTelematico.swPDF)
                                elencocomandi.Insert(0, "I/" + Libreria.FunzioniNumeriche.ToInt(RispostaRT.CodiceScontrino).ToString("000000000") + "/0");
                            HydraWSEseguiCMD(elencocomandi, "AN");
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                LeggiScontrinoHydraWS();
                            }
                            break;
                        case "RT":
                            HydraWSRT();
                            break;
                        case "CMD":
                            HydraWSEseguiCMD(elencocomandi, "CMD");
                            if (!string.IsNullOrEmpty(RispostaDatiRT)) RispostaRT.Risposta = "CMD : " + RispostaDatiRT;
                            break;
                        case "CC":
                            HydraWSEseguiCMD(elencocomandi, "CC");
                            break;
                        case "V":
                        case "RS":
                            // For RS, the first line is sent alone through HydraWSEsegui without
                            // paper checks and then dropped from the list. The rest, plus the
                            // optional "I/" line for PDF registers, is sent as the receipt.
                            ObservableCollection<string> elencocmd = new();
                            if (operazione == "RS")
                            {
                                elencocmd.Add(elencocomandi[0]);
                                HydraWSEsegui(elencocmd);
                            }

                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                // A new collection is built here, so for V and RS the caller's
                                // list is not modified. For AN it is.
                                elencocmd = new ObservableCollection<string>(elencocomandi);
                                if (operazione == "RS") elencocmd.RemoveAt(0);
                                if (RegistratoreTelematico.swPDF)
                                    elencocmd.Insert(0, "I/" + Libreria.FunzioniNumeriche.ToInt(RispostaRT.CodiceScontrino).ToString("000000000") + "/0");
                                HydraWSEseguiCMD(elencocmd, operazione);

                                if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                {
                                    LeggiScontrinoHydraWS();

                                    if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                    {
                                        int nrcopie = 1;
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero((RegistratoreTelematico.RTNumeroCopie)))
                                            nrcopie = RegistratoreTelematico.RTNumeroCopie ?? 1;
                                        if (nrcopie > 1)
                                        {
                                            // The reprint line is built from the receipt number
                                            // just read. Example: NrScontrino "0034" gives
                                            // "@/1/1//0034/0034///1/".
                                            string risposta = "@/1/1//" + RispostaRT.NrScontrino.Trim() + "/" + RispostaRT.NrScontrino.Trim() + "///1/";
                                            elencocmd = new();
                                            elencocmd.Add(risposta);
                                            for (int i = 1; i < nrcopie; i++)
                                            {
                                                // A copy error is cleared silently and stops further
                                                // copies. The sale result is kept.
                                                HydraWSEseguiCMD(elencocmd, "Copia");
                                                if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                                                {
                                                    RispostaRT.Risposta = string.Empty;
                                                    break;
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                            break;
                        // Only the download is available here. There is no CPDF case for this
                        // register type, so CPDF falls to the default error.
                        case "PDF":
                            ScaricoPDFHydraWS(elencocomandi); break;
                        default:
                            RispostaRT.Risposta = "Errore - Funzione " + Quote + operazione + Quote + "non implementata";
                            break;
                    }
                    break;
                // EPSRT wraps commands in a SOAP envelope and posts them to fpmate.cgi through
                // EseguiWSEpson.
                case "EPSRT":
                    switch (operazione)
                    {
                        case "CG":
                            EseguiComandiEpson(elencocomandi, "CG");
                            break;
                        case "RG":
                            EseguiComandiEpson(elencocomandi, "RG");
                            break;
                        case "D":
                            EseguiComandiEpson(elencocomandi, "D");
                            break;
                        case "A":
                            EseguiComandiEpson(elencocomandi, "A");
                            break;
                        case "FC":
                            RispostaRT.Risposta = "CMD : " + CtrCartaEpson();
                            break;
                        // Reads the serial if it is unknown, sends the void, and then reads the
                        // new receipt and closure numbers with ScontrinoAnnulloEpson.
                        case "AN":
                            // LeggiMatricolaEpson also fills the model as a side effect, so it
                            // runs only when the serial is missing.
                            if (string.IsNullOrEmpty(RispostaRT.Matricola)) LeggiMatricolaEpson();
                            EseguiComandiEpson(elencocomandi, operazione);
                            swFineCarta = false;
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                ScontrinoAnnulloEpson();
                            break;
                        case "RT":
                            LeggiMatricolaEpson();
                            UltChiusuraEpson();
                            break;
                        // The route for a free command is chosen by searching the joined text in
                        // lower case. directIO, printContentByDate, printContentByNumbers and
                        // setDate return the payload in RispostaRT.RispostaDatiRT.
                        // queryPrinterStatus and getDate report it as "CMD : " text. displayText
                        // runs as "D". Tests run in this order and the first match wins, so a list
                        // with none of these words is not sent at all.
                        case "CMD":
                            string comandi = CreaComandiWS(elencocomandi);
                            if (comandi.ToLower().Contains("directio") || comandi.ToLower().Contains("printcontentbydate") || comandi.ToLower().Contains("printcontentbynumbers") || comandi.ToLower().Contains("setdate"))
                            {
                                EseguiComandiEpson(elencocomandi, "CMD");
                                // For this route the payload is copied to
                                // RispostaRT.RispostaDatiRT instead of Risposta, so Risposta stays
                                // empty on success.
                                RispostaRT.RispostaDatiRT = RispostaDatiRT;
                            }
                            else if (comandi.ToLower().Contains("queryprinterstatus"))
                            {
                                EseguiComandiEpson(elencocomandi, "QPS");
                                RispostaRT.Risposta = "CMD : " + RispostaDatiRT;
                            }
                            else if (comandi.ToLower().Contains("getdate"))
                            {
                                EseguiComandiEpson(elencocomandi, "DT");
                                RispostaRT.Risposta = "CMD : " + RispostaDatiRT;
                            }
                            else if (comandi.ToLower().Contains("displaytext")) EseguiComandiEpson(elencocomandi, "D");
                            break;
                        case "CC":
                            EseguiComandiEpson(elencocomandi, operazione);
                            break;
                        // Copies are printed only when the sale produced a receipt number. An
                        // error during copies is cleared and ends the loop.
                        case "V":
                        case "RS":
                            if (string.IsNullOrEmpty(RispostaRT.Matricola)) LeggiMatricolaEpson();
                            EseguiComandiEpson(elencocomandi, operazione);
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                // A NrScontrino still empty here means LeggiDatiRispostaEpson
                                // found no receipt fields, so no reprint is attempted.
                                if (!string.IsNullOrEmpty(RispostaRT.NrScontrino))
                                {
                                    int nrcopie = 1;
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero((RegistratoreTelematico.RTNumeroCopie)))
                                        nrcopie = RegistratoreTelematico.RTNumeroCopie ?? 1;
                                    if (nrcopie > 1)
                                    {
                                        for (int i = 1; i < nrcopie; i++)
                                        {
                                            RistampaScontrinoEpson();
                                            if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                                            {
                                                RispostaRT.Risposta = string.Empty;
                                                break;
                                            }
                                        }
                                    }
                                }
                            }
                            break;
                        case "PDF":
                            ScaricoPDFEpson(elencocomandi);
                            break;
                        default:
                            RispostaRT.Risposta = "Errore - Funzione " + Quote + operazione + Quote + "non implementata";
                            break;
                    }
                    break;
                // An unrecognised RTTipo reaches ChiusuraRT with an empty Risposta.
                default:
                    break;
            }
            // Common exit for every branch. The two early returns above call ChiusuraRT
            // themselves.
            ChiusuraRT(operazione);
            return RispostaRT;
        }

        /// <summary>
        /// Writes the outcome and closes the log for every operation except "D", mirroring
        /// CollegaRT, which opens no log for "D".
        /// </summary>
        private void ChiusuraRT(string operazione)
        {
            if (operazione != "D")
            {
                // An error takes precedence over receipt data. On success with a receipt, the log
                // line reads receipt-closure-serial with the serial padded to eleven characters.
                // Example: "0034-0012-" followed by the padded serial.
                if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                    SwLogRt.WriteLine("Risposta : " + RispostaRT.Risposta);
                else if (!string.IsNullOrEmpty(RispostaRT.NrScontrino))
                    SwLogRt.WriteLine("Scontrino n. : " + RispostaRT.NrScontrino + "-" + RispostaRT.NrChiusura + "-" + RispostaRT.Matricola.PadRight(11));
                SwLogRt.WriteLine("Fine collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                SwLogRt.Flush();
                SwLogRt.Close();
                SwLogRt.Dispose();
            }
        }

        /// <summary>
        /// Joins the lines with Environment.NewLine after each one, including the last, and returns
        /// an empty string for an empty list. The XML senders use the result as the HTTP body, and
        /// the EPSRT CMD case uses it as search text.
        /// </summary>
        private string CreaComandiWS(ObservableCollection<string> elencocomandi)
        {
            string comandi = string.Empty;
            for (int i = 0; i < elencocomandi.Count(); i++)
            {
                comandi += elencocomandi[i] + Environment.NewLine;
            }
            return comandi;
        }

        #region Generali
        /// <summary>
        /// Returns true only when a single ICMP echo to RTIndirizzoIP comes back with Success
        /// within Ping.Send's default timeout. A PingException, for example from an unresolvable
        /// host name, counts as not connected. Other exceptions propagate to the caller.
        /// </summary>
        public bool ControlloCollegaamento()
        {
            bool result = false;
            using (System.Net.NetworkInformation.Ping ping = new System.Net.NetworkInformation.Ping())
            {
                try
                {
                    // A reply other than Success, such as TimedOut, returns false without
                    // throwing.
                    System.Net.NetworkInformation.PingReply reply = ping.Send(RegistratoreTelematico.RTIndirizzoIP);
                    result = (reply.Status == System.Net.NetworkInformation.IPStatus.Success);
                }
                catch (System.Net.NetworkInformation.PingException)
                {
                    result = false;
                }
            }
            return result;
        }
        #endregion

        #region Custom

        #region Adattatore Utente

        /// <summary>
        /// Opens a CeFCom Ethernet session with PROTOCOL_CUSTOM, library logging off and the
        /// multilingual code page. On success it fills the serial from "1511" (payload characters 1
        /// to 11) and the model from "1013" (the first 32 characters), each only when the settings
        /// lack it. It then chooses the copy pause. CollegaRT calls it, and CambioRotoloCustom
        /// calls it again after closing the session.
        /// </summary>
        private void CollegamentoCustom()
        {
            int apri = int.MinValue;

            CUSRT = new CeFCom();
            CUSRT.CurrentProtocol = Custom.CeFCom.Enums.ProtocolTypeEnum.PROTOCOL_CUSTOM;
            CUSRT.LogLevel = Custom.CeFCom.Enums.LogLevelEnum.LOG_LEVEL_OFF;

            CUSRT.EncodingType = Custom.CeFCom.PrinterCodePages.EncodingTypeEnum.multilingual;
            // Any non-zero return code from the open is described by ImpostaErroreCefComCustom,
            // which also leaves Risposta non-empty so CollegaRT skips the operation.
            apri = CUSRT.CEFOpenEthUnSafe(RegistratoreTelematico.RTIndirizzoIP, System.Convert.ToInt32(RegistratoreTelematico.RTPorta));
            if (apri != 0) ImpostaErroreCefComCustom("Errore - APERTURA : ", apri);

            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                // The check uses the configured serial, not RispostaRT.Matricola, so a serial read
                // on an earlier reconnect is read again.
                if (string.IsNullOrEmpty(RegistratoreTelematico.RTMatricola))
                {
                    ComandiCustom("1511");
                    if (string.IsNullOrEmpty(RispostaRT.Risposta)) RispostaRT.Matricola = RispostaDatiRT.Substring(1, 11);
                }
                if (string.IsNullOrEmpty(RispostaRT.Risposta) && string.IsNullOrEmpty(RegistratoreTelematico.RTModello))
                {
                    ComandiCustom("1013");
                    if (string.IsNullOrEmpty(RispostaRT.Risposta)) RispostaRT.Modello = RispostaDatiRT.Substring(0, 32);
                }
                ImpostaPausaRtCustom();
            }
        }

        /// <summary>
        /// Closes the CeFCom session. With swrisposta true, the previous Risposta is cleared and a
        /// close failure is reported. With false, the close result is ignored so the earlier
        /// outcome stands.
        /// </summary>
        private void ChiudiCustom(bool swrisposta)
        {
            //se esiste già un messaggio di errore precedente non restituisco nessuna nuova risposta.
            if (swrisposta) RispostaRT.Risposta = string.Empty;
            int chiudi = CUSRT.CEFClose();
            if (chiudi != 0 && swrisposta) ImpostaErroreCefComCustom("Errore - CHIUSURA : ", chiudi);
        }


        /// <summary>
        /// Sends one command and reads bridator reply, keyed by the first four characters of the
        /// command. Both result fields are cleared first, so a caller reads only this command's
        /// outcome. Error 16 sets swFineCarta, which is how the print loops detect paper-out.
        /// </summary>
        private void ComandiCustom(string comando)
        {
            RispostaDatiRT = string.Empty;
            RispostaRT.Risposta = string.Empty;
            string retDataString = string.Empty;
            string fase = string.Empty;
            int errore = 0;
            try
            {
                errore = CUSRT.CEFWrite(comando);
                fase = "Errore - Comando Write : ";
                if (errore == 0)
                {
                    // The reply is read with the first four characters of the command as its key.
                    // A command shorter than four characters throws here, and the catch turns that
                    // into an error.
                    errore = CUSRT.CEFRead(comando[..4], out retDataString);
                    fase = "Errore - Read : ";
                    if (errore == 0)
                    {
                        fase = "Errore - Read Comando : ";
                        if (!string.IsNullOrEmpty(retDataString))
                        {
                            // A reply with "ERR" at characters 3 to 5 carries a two-digit error
                            // code at characters 6 and 7. Otherwise the payload runs from index 7
                            // up to two characters before the end. Example: a 20-character reply
                            // gives an 11-character payload, indices 7 through 17.
                            if (retDataString.Substring(3, 3) == "ERR")
                                errore = System.Convert.ToInt32(retDataString.Substring(6, 2));
                            else if (errore == 0)
                                RispostaDatiRT = retDataString.Substring(7, retDataString.Length - 9);
                        }
                    }
                    else { ImpostaErroreCefComCustom(fase + comando, errore); };
                }
                else { ImpostaErroreCefComCustom(fase + comando, errore); };
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "Errore - Comando try : " + comando + " - " + ex.Message;
            }
            // The paper flag is set even when an error text already exists, so the send loops
            // notice paper-out whatever path produced the error.
            if (errore == 16) swFineCarta = true;
            if (errore != 0 && string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                // Error 256 on "4007" counts as success. The copy loops call "4007" and would
                // otherwise stop on it. Any other code is described by ImpostaErroreCustom, unless
                // a CeFCom error text was already set.
                if (comando == "4007" && errore == 256)
                {
                    RispostaDatiRT = string.Empty;
                    RispostaRT.Risposta = string.Empty;
                }
                else
                {
                    ImpostaErroreCustom(fase + comando, errore);
                }
            }
        }

        /// <summary>
        /// Sends a command list behind three guards. First, it polls for an open receipt up to four
        /// times, one second apart. On each hit the user may reset it, and a receipt still open at
        /// the fourth poll ends with an "RT impegnato" error. Second, it checks the paper. Third,
        /// it sends the lines in order, stopping at the first error. funzione matters only to the
        /// roll-change helper.
        /// </summary>
        public void LeggiCMDCustom(ObservableCollection<string> elencocomandi, string funzione)
        {
            //controllo stato ricevuta
            bool swapertoscontrino = true;
            swFineCarta = false;

            int chiudi = 0;

            // chiudi counts the polls that found an open receipt. The error is raised when the
            // poll after the third such wait still finds one.
            while (swapertoscontrino)
            {
                swapertoscontrino = ScontrinoApertoCustom();
                if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
                if (chiudi == 3 && swapertoscontrino)
                {
                    RispostaRT.Risposta = "Errore - RT impegnato in altra operazione";
                    swapertoscontrino = false;
                    return;
                }
                if (swapertoscontrino)
                {
                    if (MessageBox.Show("Attenzione scontrino già aperto. Annullo la transazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                        ResetDocumentoCustom();
                    System.Threading.Thread.Sleep(1000);
                    chiudi++;
                }
            }
            swFineCarta = false;
            // A paper check before sending. "Rotolo" as the function means the roll-change helper
            // never resets a receipt for this pre-check.
            if (CtrCartaCustom() == "1") CambioRotoloCustom("Rotolo");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            // One pass sends every line. If a line reported paper-out, the roll change runs. The
            // pass is repeated only when that helper reset an open receipt and cleared the flag.
            // Otherwise the flag stays true and the loop ends.
            while (!swFineCarta)
            {
                foreach (var comando in elencocomandi)
                {
                    ComandiCustom(comando);
                    if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                    {
                        break;
                    }
                }
                // An error from a line breaks the foreach loop but not the while loop. Unless
                // paper ran out, the else sets the flag to true and the method returns with that
                // error in Risposta.
                if (swFineCarta) CambioRotoloCustom(funzione);
                else swFineCarta = true;
            }
        }

        /// <summary>
        /// Sends "1012" and reads the payload as the receipt state. "1" to "4" mean a document is
        /// open, and "0" or "5" to "8" mean none is. Any other value, and any error, return false,
        /// with Risposta left set on error. The payload is cleared afterwards so callers do not
        /// mistake it for command data.
        /// </summary>
        public bool ScontrinoApertoCustom()
        {
            ComandiCustom("1012");
            bool result = false;
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return false;
            else
            {
                switch (RispostaDatiRT)
                {
                    case "1":
                    case "2":
                    case "3":
                    case "4":
                        result = true;
                        break;
                    case "0":
                    case "5":
                    case "6":
                    case "7":
                    case "8":
                        result = false;
                        break;
                }
                RispostaDatiRT = string.Empty;
                return result;
            }
        }

        /// <summary>
        /// Returns the second character of the "1109" payload. Callers treat "1" as a roll to
        /// change and "0" as paper ready. Returns null on error.
        /// </summary>
        private string CtrCartaCustom()
        {
            ComandiCustom("1109");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return null;
            else
            {
                // A payload shorter than two characters throws here.
                string carta = RispostaDatiRT.Substring(1, 1);
                RispostaDatiRT = string.Empty;
                return carta;
            }
        }

        /// <summary>
        /// Loops until the device reports "0" for paper or the user cancels. Each round asks the
        /// user, closes and reopens the CeFCom session, and rechecks the paper. For V, AN and RS an
        /// open receipt is reset and swFineCarta cleared, so LeggiCMDCustom resends the whole list.
        /// Failed rounds wait five seconds. Cancelling sets the "Mancanza di carta" error.
        /// </summary>
        private void CambioRotoloCustom(string funzione)
        {
            bool swcarta = false;
            while (!swcarta)
            {
                if (MessageBox.Show("Attenzione cambiare rotolo carta ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Error, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                {
                    RispostaRT.Risposta = "Errore - Mancanza di carta.";
                    RispostaDatiRT = string.Empty;
                    swcarta = true;
                    return;
                }
                // The close result is not checked, because CollegamentoCustom on the next line
                // replaces the session in any case.
                int chiudi = CUSRT.CEFClose();
                CollegamentoCustom();
                string ctrcarta = CtrCartaCustom();
                if (ctrcarta == "0")
                {
                    // Only receipt operations reset an open document. For other functions the flag
                    // stays true and LeggiCMDCustom ends without resending.
                    if (funzione == "V" || funzione == "AN" || funzione == "RS")
                    {
                        if (ScontrinoApertoCustom())
                        {
                            ResetDocumentoCustom();
                            swFineCarta = false;
                        }
                    }
                    swcarta = true;
                }
                // The wait runs only when the paper was not ready, so a successful check leaves at
                // once.
                if (!swcarta) System.Threading.Thread.Sleep(5000);
            }
        }

        /// <summary>
        /// Procedura annullamento comando
        /// </summary>
        public void ResetDocumentoCustom()
        {
            // The reset payload is discarded. An error from the reset stays in Risposta, which is
            // why callers that must keep an earlier error save and restore it around this call.
            ComandiCustom("33018");
            RispostaDatiRT = string.Empty;
        }

        /// <summary>
        /// Public helper that sends "3013". Nothing in this class calls it.
        /// </summary>
        public void ChiusuraScontrino()
        {
            ComandiCustom("3013");
        }

        /// <summary>
        /// Reads the receipt number, then the closure number, then the date, each step only if the
        /// previous one succeeded. The receipt number is payload characters 56 to 59 of "1003". The
        /// closure number is the first four digits of "1104" plus one. The date comes from "1107",
        /// read as DDMMYYhhmmss.
        /// </summary>
        private void LeggiDatiScontrinoCustom()
        {
            ComandiCustom("1003");
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                // The "1003" payload must be at least 60 characters long, or Substring throws.
                RispostaRT.NrScontrino = RispostaDatiRT.Substring(56, 4);
                ComandiCustom("1104");
                if (string.IsNullOrEmpty(RispostaRT.Risposta))
                {
                    // Example: a "1104" payload starting "0012" gives NrChiusura "0013".
                    RispostaRT.NrChiusura = (System.Convert.ToInt32(RispostaDatiRT[..4]) + 1).ToString("0000");
                    ComandiCustom("1107");
                    if (string.IsNullOrEmpty(RispostaRT.Risposta))
                        RispostaRT.DataScontrino = "20" + RispostaDatiRT.Substring(4, 2) + "-" + RispostaDatiRT.Substring(2, 2) + "-" + RispostaDatiRT.Substring(0, 2) + "T" + RispostaDatiRT.Substring(6, 2) + ":" + RispostaDatiRT.Substring(8, 2) + ":" + RispostaDatiRT.Substring(10, 2);
                }
            }
        }

        /// <summary>
        /// Sets "S" when the settings ask for a pause, or when the model read from the device
        /// starts, compared in upper case, with either of the two prefixes below. Otherwise it sets
        /// "N".
        /// </summary>
        private void ImpostaPausaRtCustom()
        {
            swPausaCopiaInterna = "N";
            if (RegistratoreTelematico.RTswPausaCopiaInterna.GetValueOrDefault()) swPausaCopiaInterna = "S";
            if (!string.IsNullOrEmpty(RispostaRT.Modello) && (RispostaRT.Modello.ToUpper().StartsWith("WINDKEY") || RispostaRT.Modello.ToUpper().StartsWith("X-KUBE F")))
                swPausaCopiaInterna = "S";
        }

        /// <summary>
        /// Appends optional length-prefixed fields to the command. "11" plus the serial is added
        /// only when the serial has exactly eleven characters, and "08" plus the Lotteria value
        /// only when that value has exactly eight. The payload is then cut to its first character,
        /// which callers compare with "1". A "0" or "2" becomes an error here.
        /// </summary>
        private void AnnulloResoCustom(string comando)
        {
            if (!string.IsNullOrEmpty(RegistratoreTelematico.RTMatricola) && RegistratoreTelematico.RTMatricola.Length == 11)
                comando = comando + "11" + RegistratoreTelematico.RTMatricola;
            if (!string.IsNullOrEmpty(RegistratoreTelematico.Lotteria) && RegistratoreTelematico.Lotteria.Length == 8)
                comando = comando + "08" + RegistratoreTelematico.Lotteria;
            ComandiCustom(comando);
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                // Only the first character is kept. Example: a payload "1ABC" leaves "1", so the
                // next step of the chain runs.
                RispostaDatiRT = RispostaDatiRT.Substring(0, 1);
                if (RispostaDatiRT == "0") RispostaRT.Risposta = "Errore - annullamento : Documento non trovato";
                else if (RispostaDatiRT == "2") RispostaRT.Risposta = "Errore - annullamento : Operazione non permessa";
            }
        }

        /// <summary>
        /// Builds the PDF name from the first three lines and downloads it into a folder on the
        /// shared server path, creating the folder when missing. Example: "15032024", "0012" and
        /// "0034" with serial S give "20240315_z0012_n0034_S.pdf". The first line must have at
        /// least eight characters.
        /// </summary>
        private void ScaricoPDFCustom(ObservableCollection<string> elencocomandi)
        {
            #region Nome file da scaricare

            string nomefilepdf = elencocomandi[0].Substring(4, 4) + elencocomandi[0].Substring(2, 2) + elencocomandi[0].Substring(0, 2);
            nomefilepdf = nomefilepdf + "_z" + elencocomandi[1];
            nomefilepdf = nomefilepdf + "_n" + elencocomandi[2];
            nomefilepdf = nomefilepdf + "_" + RegistratoreTelematico.RTMatricola;
            nomefilepdf += ".pdf";
            #endregion

            #region Nome Percorso file da salvare
            // The folder path combines NomeServer, NomeCartellaCondivisa and DatabaseCorrente, so
            // each database keeps its receipts apart.
            string nomerepertorio = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\" + Libreria.InfoGlobali.DatabaseCorrente + "\\Scontrini";
            if (!Directory.Exists(nomerepertorio))
                Directory.CreateDirectory(nomerepertorio);

            string pathsalvataggio = nomerepertorio + "/" + nomefilepdf;
            string pathdescarico = "http://" + RegistratoreTelematico.RTIndirizzoIP + "/PDFEX/" + nomefilepdf;
            #endregion
            try
            {
                using (var client = new WebClient())
                {
                    // The device is accessed with the serial number as both user name and
                    // password. Any download failure becomes a "scarico pdf" error.
                    client.Credentials = new NetworkCredential(RegistratoreTelematico.RTMatricola, RegistratoreTelematico.RTMatricola);
                    client.DownloadFile(pathdescarico, pathsalvataggio);
                }
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "errore - scarico pdf:  - " + ex.Message;
            }
        }

        /// <summary>
        /// Builds the same file name as ScaricoPDFCustom and sends it after a fixed prefix as a
        /// single CeFCom command. Any error stays in Risposta for CollegaRT.
        /// </summary>
        private void CancellaPDFCustom(ObservableCollection<string> elencocomandi)
        {
            #region Nome file da scaricare

            string nomefilepdf = elencocomandi[0].Substring(4, 4) + elencocomandi[0].Substring(2, 2) + elencocomandi[0].Substring(0, 2);
            nomefilepdf = nomefilepdf + "_z" + elencocomandi[1];
            nomefilepdf = nomefilepdf + "_n" + elencocomandi[2];
            nomefilepdf = nomefilepdf + "_" + RegistratoreTelematico.RTMatricola;
            nomefilepdf += ".pdf";

            // The whole name is sent with no padding or length field, so the prefix and name must
            // fit the device's command length.
            string comando = "6616036" + nomefilepdf;
            ComandiCustom(comando);

            #endregion

        }

        /// <summary>
        /// Describes CeFCom return codes 101 to 106 and 201 to 207. Any other code gets an empty
        /// description. The result is the message, the code and the text joined by " - ", for
        /// example "Errore - APERTURA :  - 105 - Device non risponde".
        /// </summary>
        private void ImpostaErroreCefComCustom(string messaggio, int errore)
        {
            string desrispostaclass = string.Empty;

            switch (errore)
            {
                case 101:
                    desrispostaclass = "Porta seriale già aperta";
                    break;
                case 102:
                    desrispostaclass = "Porta ETH già aperta";
                    break;
                case 103:
                    desrispostaclass = "Porta USB già aperta";
                    break;
                case 104:
                    desrispostaclass = "Impossibile inviare la stringa di log";
                    break;
                case 105:
                    desrispostaclass = "Device non risponde";
                    break;
                case 106:
                    desrispostaclass = "Porta non aperta";
                    break;
                case 201:
                    desrispostaclass = "Operazione non andata a buon fine";
                    break;
                case 202:
                    desrispostaclass = "Device not plugged";
                    break;
                case 203:
                    desrispostaclass = "Timeout";
                    break;
                case 204:
                    desrispostaclass = "Valore parametro errato";
                    break;
                case 205:
                    desrispostaclass = "Object null";
                    break;
                case 206:
                    desrispostaclass = "Device close";
                    break;
                case 207:
                    desrispostaclass = "Log disabilitato";
                    break;
            }
            RispostaRT.Risposta = messaggio + " - " + errore.ToString() + " - " + desrispostaclass;
        }

        /// <summary>
        /// Same output shape as ImpostaErroreCefComCustom, but it uses the device error table.
        /// </summary>
        private void ImpostaErroreCustom(string messaggio, int errore)
        {
            string desrispostaclass = ImpostaDescrizioneErroreCustom(errore);
            RispostaRT.Risposta = messaggio + " - " + errore.ToString() + " - " + desrispostaclass;
        }

        /// <summary>
        /// Maps a device error number to its text. Unknown numbers give an empty string.
        /// ComandiCustom and EseguiWSCustom both use it. The shared table means an XML status
        /// number is described with the same texts as a CeFCom reply code.
        /// </summary>
        private string ImpostaDescrizioneErroreCustom(int nrerrore)
        {
            string desrispostaclass = string.Empty;
            switch (nrerrore)
            {
                case 1:
                    desrispostaclass = "Non presente";
                    break;
                case 2:
                    desrispostaclass = "Errore lettura MF";
                    break;
                case 3:
                    desrispostaclass = "Valore non valido";
                    break;
                case 4:
                    desrispostaclass = "Di codice interno";
                    break;
                case 5:
                    desrispostaclass = "Operazione non possibile";
                    break;
                case 6:
                    desrispostaclass = "Errore scrittura logotipo MF";
                    break;
                case 7:
                    desrispostaclass = "In scritta totale";
                    break;
                case 8:
                    desrispostaclass = "Già fatto";
                    break;
                case 9:
                    desrispostaclass = "Totale scontrino eccessivo";
                    break;
                case 10:
                    desrispostaclass = "Totale giornaliero eccessivo";
                    break;
                case 11:
                    desrispostaclass = "Errore in importo";
                    break;
                case 12:
                    desrispostaclass = "Data antecedente a MF";
                    break;
                case 13:
                    desrispostaclass = "Data/ora non valida";
                    break;
                case 14:
                    desrispostaclass = "Data diversa";
                    break;
                case 15:
                    desrispostaclass = "Errore fatale CB/MF";
                    break;
                case 16:
                    desrispostaclass = "Fine carta";
                    break;
                case 17:
                    desrispostaclass = "Split printer";
                    break;
                case 18:
                    desrispostaclass = "Ragione sociale mancante";
                    break;
                case 19:
                    desrispostaclass = "Chiusura MF non possibile";
                    break;
                case 20:
                    desrispostaclass = "Riservato";
                    break;
                case 21:
                    desrispostaclass = "Documento in corso";
                    break;
                case 22:
                    desrispostaclass = "Date diverse";
                    break;
                case 23:
                    desrispostaclass = "Totale negativo";
                    break;
                case 24:
                    desrispostaclass = "In lunghezza comando";
                    break;
                case 25:
                    desrispostaclass = "Pagamento incompleto";
                    break;
                case 26:
                    desrispostaclass = "Procedura interrotta dall'utente";
                    break;
                case 27:
                    desrispostaclass = "DB Engine cod.";
                    break;
                case 28:
                    desrispostaclass = "Iva non programmata";
                    break;
                case 29:
                    desrispostaclass = "IVA negativa";
                    break;
                case 30:
                    desrispostaclass = "DGFE esaurito";
                    break;
                case 31:
                    desrispostaclass = "DGFE quasi esaurito";
                    break;
                case 32:
                    desrispostaclass = "Inizializzazione DGFE non possibile";
                    break;
                case 33:
                    desrispostaclass = "DGFE non presente";
                    break;
                case 34:
                    desrispostaclass = "Dati DGFE errati";
                    break;
                case 35:
                    desrispostaclass = "MF e' stata scollegata";
                    break;
                case 36:
                    desrispostaclass = "Nessun dato trovato su DGFE";
                    break;
                case 37:
                    desrispostaclass = "Coperchio aperto";
                    break;
                case 38:
                    desrispostaclass = "DGFE non identificato";
                    break;
                case 39:
                    desrispostaclass = "SD/MMC con password";
                    break;
                case 40:
                    desrispostaclass = "Dato DGFE non presente";
                    break;
                case 41:
                    desrispostaclass = "DGFE errato";
                    break;
                case 42:
                    desrispostaclass = "Dati DGFE non salvati";
                    break;
                case 43:
                    desrispostaclass = "DGFE clonato";
                    break;
                case 44:
                    desrispostaclass = "Upgrade richiesto";
                    break;
                case 46:
                    desrispostaclass = "Resto non consentito";
                    break;
                case 47:
                    desrispostaclass = "Non fiscalizzato";
                    break;
                case 48:
                    desrispostaclass = "Control box occupata";
                    break;
                case 49:
                    desrispostaclass = "Control box serial number errato";
                    break;
                case 50:
                    desrispostaclass = "MF non presente";
                    break;
                case 51:
                    desrispostaclass = "MF piena";
                    break;
                case 52:
                    desrispostaclass = "Jumper hwinit inserito";
                    break;
                case 53:
                    desrispostaclass = "Dispositivo  già serializzato";
                    break;
                case 54:
                    desrispostaclass = "Chiusura fiscale necessaria";
                    break;
                case 55:
                    desrispostaclass = "Modo training attivo";
                    break;
                case 56:
                    desrispostaclass = "Display non presente";
                    break;
                case 57:
                    desrispostaclass = "Data/Ora non impostati";
                    break;
                case 58:
                    desrispostaclass = "Riservato";
                    break;
                case 59:
                    desrispostaclass = "Dispositivo non fiscalizzato";
                    break;
                case 60:
                    desrispostaclass = "Dispositivo non serializzato";
                    break;
                case 61:
                    desrispostaclass = "24H dall'ultima chiusura";
                    break;
                case 62:
                    desrispostaclass = "Ricezione dati in corso";
                    break;
                case 63:
                    desrispostaclass = "Transazione fallita";
                    break;
                case 64:
                    desrispostaclass = "Coperchio aperto";
                    break;
                case 65:
                    desrispostaclass = "Errore alimentazione testina";
                    break;
                case 66:
                    desrispostaclass = "Errore temperatura testina";
                    break;
                case 67:
                    desrispostaclass = "Errore taglierina";
                    break;
                case 68:
                    desrispostaclass = "Testina scollegata";
                    break;
                case 69:
                    desrispostaclass = "Lunghezza DGFE errata";
                    break;
                case 70:
                    desrispostaclass = "24H superate";
                    break;
                case 71:
                    desrispostaclass = "2 Z report non permesso";
                    break;
                case 72:
                    desrispostaclass = "HWINIT richiesto";
                    break;
                case 73:
                    desrispostaclass = "Assistenza tecnica";
                    break;
                case 74:
                    desrispostaclass = "RX Timeout";
                    break;
                case 75:
                    desrispostaclass = "EJ fiscale";
                    break;
                case 76:
                    desrispostaclass = "EJ non fiscale";
                    break;
                case 77:
                    desrispostaclass = "Memoria fiscale chiusa";
                    break;
                case 78:
                    desrispostaclass = "Licenza FW invalida";
                    break;
                case 81:
                    desrispostaclass = "Non serializzato";
                    break;
                case 82:
                    desrispostaclass = "Non attivato";
                    break;
                case 83:
                    desrispostaclass = "Dispositivo non censito";
                    break;
                case 84:
                    desrispostaclass = "Certificato scaduto";
                    break;
                case 85:
                    desrispostaclass = "Eseguire chiusura dopo HVVINIT";
                    break;
                case 86:
                    desrispostaclass = "Nessun file trovato";
                    break;
                case 87:
                    desrispostaclass = "File aperto";
                    break;
                case 88:
                    desrispostaclass = "Nessun file aperto";
                    break;
                case 89:
                    desrispostaclass = "Errore generico";
                    break;
                case 90:
                    desrispostaclass = "Fine del file";
                    break;
                case 91:
                    desrispostaclass = "Disco pieno";
                    break;
                case 92:
                    desrispostaclass = "Parametro non valido";
                    break;
                case 93:
                    desrispostaclass = "Sola scrittura";
                    break;
                case 94:
                    desrispostaclass = "Sola lettura";
                    break;
                case 95:
                    desrispostaclass = "Errore lettura";
                    break;
                case 96:
                    desrispostaclass = "Errore scrittura";
                    break;
                case 97:
                    desrispostaclass = "Attendere prego";
                    break;
                case 98:
                    desrispostaclass = "Occupato";
                    break;
                case 99:
                    // Code 99 is resolved with a further query. The three digits at index 3 of the
                    // "1015" payload are looked up through this same method. Because the query
                    // goes through ComandiCustom, it clears and may overwrite Risposta and
                    // RispostaDatiRT as a side effect. "ECR" is used when the query fails.
                    ComandiCustom("1015");
                    if (string.IsNullOrEmpty(RispostaRT.Risposta)) desrispostaclass = ImpostaDescrizioneErroreCustom(System.Convert.ToInt32(RispostaDatiRT.Substring(3, 3)));
                    else desrispostaclass = "ECR";
                    break;
                // Codes parsed from "ERR" replies have two digits, so values from 100 up reach
                // this switch from the "1015" sub-code or from the status attribute read by
                // EseguiWSCustom.
                case 100:
                    desrispostaclass = "Errore sconosciuto";
                    break;
                case 101:
                    desrispostaclass = "Memoria esaurita";
                    break;
                case 102:
                    desrispostaclass = "Superato importo massimo";
                    break;
                case 103:
                    desrispostaclass = "Riga-colonna non associato";
                    break;
                case 104:
                    desrispostaclass = "Tastiera non selezionata";
                    break;
                case 105:
                    desrispostaclass = "Comunicazione errata";
                    break;
                case 106:
                    desrispostaclass = "BAtteria scarica";
                    break;
                case 107:
                    desrispostaclass = "Upgrade fallito";
                    break;
                case 108:
                    desrispostaclass = "Importo minimo non raggiunto";
                    break;
                case 109:
                    desrispostaclass = "Contatori non azzerati";
                    break;
                case 110:
                    desrispostaclass = "Control box non configurata";
                    break;
                case 111:
                    desrispostaclass = "Memoria dram piena";
                    break;
                case 112:
                    desrispostaclass = "Utente non riconosciuto";
                    break;
                case 113:
                    desrispostaclass = "Password FTP errata";
                    break;
                case 114:
                    desrispostaclass = "File non disponibile";
                    break;
                case 115:
                    desrispostaclass = "Errore sintassi XML";
                    break;
                case 117:
                    desrispostaclass = "Funzione non ammessa";
                    break;
                case 118:
                    desrispostaclass = "Impostazione errata";
                    break;
                case 121:
                    desrispostaclass = "Modificatore errato";
                    break;
                case 122:
                    desrispostaclass = "Valore non ammesso";
                    break;
                case 123:
                    desrispostaclass = "Password errata";
                    break;
                case 124:
                    desrispostaclass = "Aliquota IVA errata";
                    break;
                case 125:
                    desrispostaclass = "Comando OBEX errato";
                    break;
                case 126:
                    desrispostaclass = "Dimensione file non valida";
                    break;
                case 127:
                    desrispostaclass = "Comando AT errato";
                    break;
                case 128:
                    desrispostaclass = "Errore comunicazione modem";
                    break;
                case 129:
                    desrispostaclass = "Checksum protocollo errato";
                    break;
                case 130:
                    desrispostaclass = "Comando protocollo errato";
                    break;
                case 131:
                    desrispostaclass = "Parametro protocollo errato";
                    break;
                case 132:
                    desrispostaclass = "Fattura differita richiesta";
                    break;
                case 133:
                    desrispostaclass = "Fattura ticket richiesta";
                    break;
                case 134:
                    desrispostaclass = "Chiudere documento";
                    break;
                case 135:
                    desrispostaclass = "Riscuotere credito";
                    break;
                case 136:
                    desrispostaclass = "Contante insufficiente";
                    break;
                case 137:
                    desrispostaclass = "Pagamento non valido";
                    break;
                case 138:
                    desrispostaclass = "Quantità non specificata";
                    break;
                case 139:
                    desrispostaclass = "Descrizione mancante";
                    break;
                case 140:
                    desrispostaclass = "Operatore già inserito";
                    break;
                case 141:
                    desrispostaclass = "Importo pagamento eccessivo";
                    break;
                case 142:
                    desrispostaclass = "Resto eccessivo";
                    break;
                case 143:
                    desrispostaclass = "Credito cliente eccessivo";
                    break;
                case 144:
                    desrispostaclass = "Pagamento inesistente";
                    break;
                case 145:
                    desrispostaclass = "Pagamento già presente";
                    break;
                case 146:
                    desrispostaclass = "Modificatore inesistente";
                    break;
                case 147:
                    desrispostaclass = "Modificatore già presente";
                    break;
                case 148:
                    desrispostaclass = "Reparto inesistente";
                    break;
                case 149:
                    desrispostaclass = "Reparto già presente";
                    break;
                case 150:
                    desrispostaclass = "PLU inesistente";
                    break;
                case 151:
                    desrispostaclass = "PLU già presente";
                    break;
                case 152:
                    desrispostaclass = "Operatore inesistente";
                    break;
                case 153:
                    desrispostaclass = "Operatore già presente";
                    break;
                case 154:
                    desrispostaclass = "Cliente inesistente";
                    break;
                case 155:
                    desrispostaclass = "Cliente già presente";
                    break;
                case 156:
                    desrispostaclass = "No convenzioni";
                    break;
                case 157:
                    desrispostaclass = "Convenzione inesistente";
                    break;
                case 158:
                    desrispostaclass = "Convenzione già esistente";
                    break;
                case 159:
                    desrispostaclass = "Società inesistente";
                    break;
                case 160:
                    desrispostaclass = "Società già esistente";
                    break;
                case 161:
                    desrispostaclass = "Preconto non disponibile";
                    break;
                case 162:
                    desrispostaclass = "Riservato";
                    break;
                case 163:
                    desrispostaclass = "Riservato";
                    break;
                case 164:
                    desrispostaclass = "Tavolo pieno";
                    break;
                case 165:
                    desrispostaclass = "Tavolo vuoto";
                    break;
                case 166:
                    desrispostaclass = "Chiudere tavolo";
                    break;
                case 167:
                    desrispostaclass = "Riservato";
                    break;
                case 168:
                    desrispostaclass = "Riservato";
                    break;
                case 169:
                    desrispostaclass = "Riservato";
                    break;
                case 170:
                    desrispostaclass = "Errore di connessione";
                    break;
                case 171:
                    desrispostaclass = "Errore server FTP";
                    break;
                case 172:
                    desrispostaclass = "Errore di scrittura file";
                    break;
                case 173:
                    desrispostaclass = "Errore sim card";
                    break;
                case 174:
                    desrispostaclass = "Errore Ftp chdir. Controllare  ID";
                    break;
                case 175:
                    desrispostaclass = "Dimensione errata file XML";
                    break;
                case 176:
                    desrispostaclass = "Inserire PIN";
                    break;
                case 177:
                    desrispostaclass = "Dimensione errata JAD";
                    break;
                case 178:
                    desrispostaclass = "Errore operatore selezionato";
                    break;
                case 179:
                    desrispostaclass = "Connessione FTP già aperta";
                    break;
                case 180:
                    desrispostaclass = "Evento non valido";
                    break;
                case 181:
                    desrispostaclass = "Massima capacità raggiunta";
                    break;
                case 182:
                    desrispostaclass = "Err. FTP trasferimento file";
                    break;
                case 183:
                    desrispostaclass = "Err. modem occupato";
                    break;
                case 184:
                    desrispostaclass = "Errore codice ACK";
                    break;
                case 185:
                    desrispostaclass = "Errore invio Z Report";
                    break;
                case 186:
                    desrispostaclass = "EFD numero serie non impostato";
                    break;
                case 187:
                    desrispostaclass = "FTP connessione non aperta";
                    break;
                case 188:
                    desrispostaclass = "Errore cancellazione FTP file";
                    break;
                case 189:
                    desrispostaclass = "Ckiente obbligatorio";
                    break;
                case 190:
                    desrispostaclass = "Importo prelievo troppo alto";
                    break;
                case 191:
                    desrispostaclass = "Funzione non attivata";
                    break;
                case 192:
                    desrispostaclass = "Memoria esaurita. fare azzeramento finanziario";
                    break;
                case 193:
                    desrispostaclass = "Errore salvataggio Z report";
                    break;
                case 194:
                    desrispostaclass = "Mancata conferma";
                    break;
                case 195:
                    desrispostaclass = "Errore FTP I/O";
                    break;
                case 196:
                    desrispostaclass = "Comandi esteso errato";
                    break;
                case 197:
                    desrispostaclass = "Manca codice cliente";
                    break;
                case 198:
                    desrispostaclass = "Inserire VRN";
                    break;
                case 199:
                    desrispostaclass = "Inserire TAX Office";
                    break;
                case 200:
                    desrispostaclass = "Inserire REG DATE";
                    break;
                case 201:
                    desrispostaclass = "Codice cliente non valido";
                    break;
                case 202:
                    desrispostaclass = "Serial number errato";
                    break;
                case 203:
                    desrispostaclass = "Licenza già attiva";
                    break;
                case 204:
                    desrispostaclass = "Licenza non acquistata";
                    break;
                case 205:
                    desrispostaclass = "Errore di registrazione";
                    break;
                case 206:
                    desrispostaclass = "Batteria esaurita";
                    break;
                case 207:
                    desrispostaclass = "Inserire TIN";
                    break;
                case 208:
                    desrispostaclass = "File ACK non ricevuto";
                    break;
                case 209:
                    desrispostaclass = "Risposta server HTTP errata";
                    break;
                case 210:
                    desrispostaclass = "Errore crittofrafia";
                    break;
                case 211:
                    desrispostaclass = "Errore download MMC";
                    break;
                case 212:
                    desrispostaclass = "Errore durante inizializzazione fiscale";
                    break;
                case 213:
                    desrispostaclass = "Dispositivo occupato in operazioni telematiche";
                    break;
                case 214:
                    desrispostaclass = "Attesa periodo di inattività";
                    break;
                case 215:
                    desrispostaclass = "Codice IVA non corretto";
                    break;
                case 216:
                    desrispostaclass = "Tamper open";
                    break;
                case 217:
                    desrispostaclass = "Occupato durante esportazione XML";
                    break;
                case 218:
                    desrispostaclass = "Esportazione file lotteria in corso";
                    break;
                case 219:
                    desrispostaclass = "Protocollo errato";
                    break;
                case 220:
                    desrispostaclass = "Modo FPU errato";
                    break;
                case 221:
                    desrispostaclass = "Ricerca lotteria in corso";
                    break;
                case 222:
                    desrispostaclass = "Stato ECR errato";
                    break;
                case 223:
                    desrispostaclass = "Impossibilitato ad accedere a memoria";
                    break;
                case 229:
                    desrispostaclass = "Errore di sistema";
                    break;
                case 232:
                    desrispostaclass = "Bilancia non presente";
                    break;
                case 233:
                    desrispostaclass = "Il peso è zero";
                    break;
                case 235:
                    desrispostaclass = "Errore servizio ethernet";
                    break;
                case 236:
                    desrispostaclass = "Migrazione non autorizzata";
                    break;
                case 237:
                    desrispostaclass = "Errore migrazione";
                    break;
                case 244:
                    desrispostaclass = "Certificato mancante";
                    break;
                case 245:
                    desrispostaclass = "XML non valido";
                    break;
                case 248:
                    desrispostaclass = "Migrazione già fatta";
                    break;
                case 249:
                    desrispostaclass = "Messaggio errore ACK";
                    break;
                case 250:
                    desrispostaclass = "Dispositivo già attivato";
                    break;
                case 251:
                    desrispostaclass = "Errore caricamento crittografia";
                    break;
                case 252:
                    desrispostaclass = "Comunicazione ethernet occupata";
                    break;
                case 253:
                    desrispostaclass = "Chiave primaria mancante";
                    break;
                case 254:
                    desrispostaclass = "Errore creazione CSR";
                    break;
                case 255:
                    desrispostaclass = "Risposta XML non valida";
                    break;
                case 256:
                    desrispostaclass = "Servizio ETH disabilitato";
                    break;
                // These large values fall outside the device's two- and three-digit ranges. They
                // reach this table only through callers that pass a number read elsewhere, such as
                // the XML status attribute.
                case 65536:
                    desrispostaclass = "Comando sconosciuto";
                    break;
                case 65537:
                    desrispostaclass = "Errore nell'apertura dell'oggetto richiesto";
                    break;
                case 65538:
                    desrispostaclass = "Errore nell'apertura dell'oggetto richiesto";
                    break;
                case 65540:
                    desrispostaclass = "Dato corrotto";
                    break;
                case 65541:
                    desrispostaclass = "Errore nel comando della funzione esportata";
                    break;
                case 65542:
                    desrispostaclass = "Protocollo del dispositivo non corretto (non è Custom DLL)";
                    break;
                case 65543:
                    desrispostaclass = "Errore di comunicazione ritornato dalla stampante in fase di scrittura";
                    break;
            }
            return desrispostaclass;
        }

        /// <summary>
        /// XML version of LeggiCMDCustom, with the same four-poll open-receipt guard, paper check
        /// and resend rule. Each pass posts the whole list and walks response/addInfo. For V, AN
        /// and RS it stores nClose, fiscalDoc and dateTime as closure, receipt and date. For other
        /// functions it keeps responseBuf in RispostaDatiRT.
        /// </summary>
        public void LeggiCMDCustomWS(ObservableCollection<string> elencocomandi, string funzione)
        {
            //controllo stato ricevuta
            bool swapertoscontrino = true;
            swFineCarta = false;
            int chiudi = 0;
            while (swapertoscontrino)
            {
                swapertoscontrino = ScontrinoApertoCustomWS();
                if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;

                if (chiudi == 3 && swapertoscontrino)
                {
                    RispostaRT.Risposta = "Errore - RT impegnato in altra operazione";
                    swapertoscontrino = false;
                    return;
                }
                if (swapertoscontrino)
                {
                    if (MessageBox.Show("Attenzione scontrino già aperto. Annullo la transazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                        ResetDocumentoCustomWS();
                    System.Threading.Thread.Sleep(1000);
                    chiudi++;
                }
            }
            swFineCarta = false;
            if (CtrCartaCustomWS() == "1") CambioRotoloCustomWS("Rotolo");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            while (!swFineCarta)
            {
                XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, funzione);
                // A failed request returns an empty document. The walk then finds nothing, the
                // flag stays false, and the else branch ends the loop with the error in Risposta.
                foreach (XmlNode node in XMLDoc)
                {
                    if (node.Name == "response")
                        foreach (XmlElement childnode in node.ChildNodes)
                        {
                            if (childnode.Name == "addInfo")
                                foreach (XmlElement childnode1 in childnode.ChildNodes)
                                {
                                    // Receipt fields are ignored once an error is set.
                                    // printerStatus and receiptStep are still read, so a print
                                    // rejected for lack of paper still triggers the roll change.
                                    if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                    {
                                        if (funzione == "V" || funzione == "AN" || funzione == "RS")
                                        {
                                            if (childnode1.Name == "nClose") RispostaRT.NrChiusura = childnode1.InnerText;
                                            if (childnode1.Name == "fiscalDoc") RispostaRT.NrScontrino = childnode1.InnerText;
                                            if (childnode1.Name == "dateTime") RispostaRT.DataScontrino = childnode1.InnerText;
                                        }
                                        else if (childnode1.Name == "responseBuf") RispostaDatiRT = childnode1.InnerText;
                                    }
                                    if (childnode1.Name == "printerStatus")
                                    {
                                        string stato = childnode1.InnerText;
                                        // The second character of printerStatus is the paper flag:
                                        // "1" means paper-out and starts CambioRotoloCustomWS
                                        // after the pass.
                                        if (stato.Substring(1, 1) == "1") swFineCarta = true;
                                    }
                                    if (childnode1.Name == "receiptStep") StatoRicevuta = childnode1.InnerText;
                                }
                        }
                }
                if (swFineCarta) CambioRotoloCustomWS(funzione);
                else swFineCarta = true;
            }
        }
        /// <summary>
        /// Posts queryPrinterStatus and reads addInfo/receiptStep. The open ("1" to "4") and closed
        /// ("0", "5" to "8") values are the same as in ScontrinoApertoCustom. A missing or other
        /// value returns false, and so does a failed request, with Risposta left set.
        /// </summary>
        public bool ScontrinoApertoCustomWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add(TestataCustomWS());
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("   <queryPrinterStatus></queryPrinterStatus>");
            elencocomandi.Add("</printerCommand>");

            XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, "SCA");

            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return false;
            else
            {
                bool result = false;
                foreach (XmlNode node in XMLDoc)
                {
                    if (node.Name == "response")
                        foreach (XmlElement childnode in node.ChildNodes)
                        {
                            if (childnode.Name == "addInfo")
                                foreach (XmlElement childnode1 in childnode.ChildNodes)
                                {
                                    if (childnode1.Name == "receiptStep")
                                    {
                                        switch (childnode1.InnerText)
                                        {
                                            case "1":
                                            case "2":
                                            case "3":
                                            case "4":
                                                result = true;
                                                break;
                                            case "0":
                                            case "5":
                                            case "6":
                                            case "7":
                                            case "8":
                                                result = false;
                                                break;
                                        }
                                    }
                                };
                        }
                }
                RispostaDatiRT = string.Empty;
                return result;
            }
        }

        /// <summary>
        /// Same flow as CambioRotoloCustom, but with no reconnect, since each XML request stands
        /// alone. After each OK the paper is rechecked. For V, AN and RS an open receipt is reset
        /// and swFineCarta cleared so the list is resent. Cancelling sets the paper error.
        /// </summary>
        private void CambioRotoloCustomWS(string funzione)
        {
            bool swcarta = false;
            while (!swcarta)
            {
                if (MessageBox.Show("Attenzione cambiare rotolo carta ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Error, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                {
                    RispostaRT.Risposta = "Errore - Mancanza di carta.";
                    RispostaDatiRT = string.Empty;
                    swcarta = true;
                    return;
                }
                string ctrcarta = CtrCartaCustomWS();
                if (ctrcarta == "0")
                {
                    if (funzione == "V" || funzione == "AN" || funzione == "RS")
                    {
                        if (ScontrinoApertoCustomWS())
                        {
                            ResetDocumentoCustomWS();
                            swFineCarta = false;
                        }
                    }
                    swcarta = true;
                }
                if (!swcarta) System.Threading.Thread.Sleep(5000);
            }
        }

        /// <summary>
        /// Posts the commands to the printer's XML endpoint and always returns a document, which is
        /// empty on transport errors. A response with success="false" becomes an error built from
        /// bridator numeric status. A status that is not a number throws, and the general catch reports
        /// it.
        /// </summary>
        public XmlDocument EseguiWSCustom(ObservableCollection<string> elencocomandi, string funzione)
        {
            string comandi = CreaComandiWS(elencocomandi);
            RispostaRT.Risposta = string.Empty;
            // The body is encoded as ASCII, so any non-ASCII character in the command text is sent
            // as "?".
            byte[] byteArray = Encoding.ASCII.GetBytes(comandi);
            HttpWebRequest request = WebRequest.Create("http://" + RegistratoreTelematico.RTIndirizzoIP + "/xml/printer.htm") as HttpWebRequest;
            // A single HTTP/1.0 POST to /xml/printer.htm. The Basic credentials are
            // "serial:serial", encoded as ISO-8859-1 and then base64.
            request.ProtocolVersion = HttpVersion.Version10;
            request.Method = "POST";
            request.ContentType = "text/plain";
            request.ContentLength = byteArray.Length;
            // Example: serial S gives the header value "Basic " followed by base64 of "S:S".
            string credenziali = Convert.ToBase64String(Encoding.GetEncoding("ISO-8859-1").GetBytes(RegistratoreTelematico.RTMatricola + ":" + RegistratoreTelematico.RTMatricola));
            request.Headers.Add("Authorization", "Basic " + credenziali);
            XmlDocument XMLError = new();
            try
            {
                Stream dataStream = request.GetRequestStream();
                dataStream.Write(byteArray, 0, byteArray.Length);
                dataStream.Close();
                HttpWebResponse reader = request.GetResponse() as HttpWebResponse;
                StreamReader stream = new(reader.GetResponseStream());
                string RispostaCarta = stream.ReadToEnd();
                // A reply that is not well-formed XML throws here, and the general catch reports
                // it with the function name.
                XMLError.LoadXml(RispostaCarta);

                bool swsucces = true;
                string nererrore = string.Empty;
                string desrispostaclass = string.Empty;


                foreach (XmlNode node in XMLError)
                {
                    if (node.Name == "response")
                    {
                        foreach (XmlAttribute att in node.Attributes)
                        {
                            // Only a response element at the document root is inspected.
                            // Convert.ToBoolean accepts "true" or "false" in any letter case.
                            if (att.Name == "success") swsucces = System.Convert.ToBoolean(att.Value);
                            // status is captured only after success has been read as false, so its
                            // value depends on success appearing before status among the
                            // attributes.
                            if (att.Name == "status" && !swsucces) nererrore = att.Value;
                        }
                    }
                }
                // Example: success="false" and status="16" with function "V" give "Errore - V : 16
                // - Fine carta".
                if (!swsucces) RispostaRT.Risposta = "Errore - " + funzione + " : " + nererrore + " - " + ImpostaDescrizioneErroreCustom(System.Convert.ToInt32(nererrore));
            }

            catch (WebException ex)
            {
                RispostaRT.Risposta = "Errore - " + funzione + " : " + ex.Message;
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "Errore - " + funzione + " : " + ex.Message;
            }

            if (!string.IsNullOrEmpty(RispostaRT.Risposta) && funzione != "D") SwLogRt.WriteLine(XMLError);
            // A Risposta containing "(503" saves the reply as custom503.xml in the working
            // directory. Otherwise, when LicenzaUso is "708", each error reply is saved under a
            // name with the current date and time.
            if (!string.IsNullOrEmpty(RispostaRT.Risposta) && RispostaRT.Risposta.Contains("(503")) XMLError.Save("custom503.xml");
            else if (!string.IsNullOrEmpty(RispostaRT.Risposta) && Libreria.InfoGlobali.LicenzaUso == "708") XMLError.Save("custom-" + DateTime.Now.ToString("dd-MM-yyyy HH-mm-ss") + ".xml");
            return XMLError;
        }

        /// <summary>
        /// Posts directIO 1309 and reads responseBuf. "000" and "010" give "0", "100" gives "1",
        /// and any other buffer keeps the default "0". Returns null when the request failed.
        /// </summary>
        public string CtrCartaCustomWS()
        {
            string risposta = "0";
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add(TestataCustomWS());
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("   <directIO command=" + Quote + "1309" + Quote + " data=" + Quote + Quote + "></directIO>");
            elencocomandi.Add("</printerCommand>");
            XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, "Carta");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return null;
            else
            {
                foreach (XmlNode node in XMLDoc)
                {
                    if (node.Name == "response")
                        foreach (XmlElement childnode in node.ChildNodes)
                        {
                            if (childnode.Name == "addInfo")
                                foreach (XmlElement childnode1 in childnode.ChildNodes)
                                {
                                    if (childnode1.Name == "responseBuf") RispostaDatiRT = childnode1.InnerText;
                                }
                        }
                }
                // The buffer is cleared after use so it is not taken for command data.
                switch (RispostaDatiRT)
                {
                    case "000":
                    case "010":
                        risposta = "0";
                        break;
                    case "100":
                        risposta = "1";
                        break;
                }
                RispostaDatiRT = string.Empty;
                return risposta;
            }
        }
        /// <summary>
        /// Procedura annullamento comando
        /// </summary>
        public void ResetDocumentoCustomWS()
        {
            // Posts resetPrinter and ignores the returned document. Only Risposta reports failure.
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add(TestataCustomWS());
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("   <resetPrinter></resetPrinter>");
            elencocomandi.Add("</printerCommand>");
            XmlDocument xmldoc = EseguiWSCustom(elencocomandi, "RP");
            RispostaDatiRT = string.Empty;
        }

        /// <summary>
        /// Closes the receipt with endFiscalReceiptCut and stores nClose, fiscalDoc and dateTime.
        /// Nothing in this class calls it.
        /// </summary>
        public void ChiusuraScontrinoWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add(TestataCustomWS());
            elencocomandi.Add("<printerFiscalReceipt>");
            elencocomandi.Add("<endFiscalReceiptCut/>");
            elencocomandi.Add("</printerFiscalReceipt>");

            XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, "CHS");

            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            foreach (XmlNode node in XMLDoc)
            {
                if (node.Name == "response")
                    foreach (XmlElement childnode in node.ChildNodes)
                    {
                        if (childnode.Name == "addInfo")
                            foreach (XmlElement childnode1 in childnode.ChildNodes)
                            {
                                if (childnode1.Name == "nClose") RispostaRT.NrChiusura = childnode1.InnerText;
                                if (childnode1.Name == "fiscalDoc") RispostaRT.NrScontrino = childnode1.InnerText;
                                if (childnode1.Name == "dateTime") RispostaRT.DataScontrino = childnode1.InnerText;
                            };
                    };
            }
        }

        /// <summary>
        /// Sends three requests. queryPrinterStatus through LeggiModelloEpson gives the model.
        /// getInfo gives zSetNumber. directIO 1106 gives a responseBuf that CollegaRT parses as the
        /// closure date. An error from the model query is not kept, because the next EseguiWSCustom
        /// call clears Risposta.
        /// </summary>
        public void LeggiRTCustomWS()
        {
            LeggiModelloEpson();

            ObservableCollection<string> elencocomandi = new();
            elencocomandi = new ObservableCollection<string>();
            elencocomandi.Add(TestataCustomWS());
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("   <getInfo></getInfo>");
            elencocomandi.Add("</printerCommand>");
            XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, "RT");

            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;

            // zSetNumber is looked up under a root infoResp element, not under response/addInfo
            // like the other fields.
            foreach (XmlNode node in XMLDoc)
            {
                if (node.Name == "infoResp")
                    foreach (XmlElement childnode in node.ChildNodes)
                    {
                        if (childnode.Name == "zSetNumber") RispostaRT.NumeroUltimaChiusura = System.Convert.ToInt32(childnode.InnerText);
                    };
            }

            // The 1106 buffer is left in RispostaDatiRT for CollegaRT. Nothing here parses it.
            elencocomandi = new ObservableCollection<string>();
            elencocomandi.Add(TestataCustomWS());
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("   <directIO command=" + Quote + "1106" + Quote + " data=" + Quote + Quote + "></directIO>");
            elencocomandi.Add("</printerCommand>");
            XMLDoc = EseguiWSCustom(elencocomandi, "RT");

            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;

            foreach (XmlNode node in XMLDoc)
            {
                if (node.Name == "response")
                    foreach (XmlElement childnode in node.ChildNodes)
                    {
                        if (childnode.Name == "addInfo")
                            foreach (XmlElement childnode1 in childnode.ChildNodes)
                            {
                                if (childnode1.Name == "responseBuf") RispostaDatiRT = childnode1.InnerText;
                            }
                    }
            }
        }
        /// <summary>
        /// Posts queryPrinterStatus through EseguiWSCustom and copies addInfo/cpuRel into
        /// RispostaRT.Modello. When that element is missing, Modello keeps its previous value.
        /// </summary>
        private void LeggiModelloEpson()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add(TestataCustomWS());
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("   <queryPrinterStatus></queryPrinterStatus>");
            elencocomandi.Add("</printerCommand>");
            XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, "Modello");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            foreach (XmlNode node in XMLDoc)
            {
                if (node.Name == "response")
                    foreach (XmlElement childnode in node.ChildNodes)
                    {
                        if (childnode.Name == "addInfo")
                            foreach (XmlElement childnode1 in childnode.ChildNodes)
                            {
                                if (childnode1.Name == "cpuRel") RispostaRT.Modello = childnode1.InnerText;
                            }
                    }
            }
        }

        /// <summary>
        /// Builds a check-only beginRtDocRefund from fixed positions in element 2. The closure is
        /// taken from 27 to 30, the receipt number from 47 to 50, the date from 62 to 67 and the
        /// serial from 101 to 111, so that line needs at least 112 characters. A responseBuf of "0"
        /// or "2" becomes an error. A "1" sends the full return list through LeggiCMDCustomWS.
        /// </summary>
        public void LeggiVerificaStornoCustomWS(ObservableCollection<string> elencocomandi, string funzione)
        {
            ObservableCollection<string> elencocmd = new();
            elencocmd.Add(TestataCustomWS());
            elencocmd.Add(elencocomandi[1]);
            string comando = string.Empty;
            // The check request is the header, element 1, this element and the last element. The
            // last element is taken as the closing line.
            comando = "<beginRtDocRefund docRefZ=" + Quote + elencocomandi[2].Substring(27, 4) + Quote;
            comando = comando + " docRefNumber=" + Quote + elencocomandi[2].Substring(47, 4) + Quote;
            comando = comando + " docDate=" + Quote + elencocomandi[2].Substring(62, 6) + Quote;
            comando = comando + " printPreview=" + Quote + "0" + Quote;
            comando = comando + " fiscalSerial=" + Quote + elencocomandi[2].Substring(101, 11) + Quote;
            comando = comando + " checkOnly=" + Quote + "1" + Quote;
            comando = comando + "/>";
            elencocmd.Add(comando);
            elencocmd.Add(elencocomandi[elencocomandi.Count() - 1]);

            // responseBuf is read whatever the request outcome. A failed request returns an empty
            // document, so RispostaDatiRT keeps its earlier value.
            XmlDocument XMLDoc = EseguiWSCustom(elencocmd, "RSC");
            foreach (XmlNode node in XMLDoc)
            {
                if (node.Name == "response")
                    foreach (XmlElement childnode in node.ChildNodes)
                    {
                        if (childnode.Name == "addInfo")
                            foreach (XmlElement childnode1 in childnode.ChildNodes)
                            {
                                if (childnode1.Name == "responseBuf") RispostaDatiRT = childnode1.InnerText;
                            }
                    };
            }
            // Any value other than "0", "1" or "2" ends with no error and no return sent.
            if (RispostaDatiRT == "0") RispostaRT.Risposta = "Errore - annullamento : Documento non trovato";
            else if (RispostaDatiRT == "2") RispostaRT.Risposta = "Errore - annullamento : Operazione non permessa";
            else if (RispostaDatiRT == "1")
            {
                ObservableCollection<string> elencocomandistorno = new();

                elencocomandistorno.Add(elencocomandi[0]);
                elencocomandistorno.Add(elencocomandi[1]);
                // PDF registers get dematerializedOn right after element 1, as in the AN path.
                if (RegistratoreTelematico.swPDF)
                    elencocomandistorno.Add("   <dematerializedOn/>");
                for (int i = 2; i < elencocomandi.Count(); i++)
                {
                    elencocomandistorno.Add(elencocomandi[i]);
                }
                LeggiCMDCustomWS(elencocomandistorno, "RS");
            }
        }
        #region scontrini

        /// <summary>
        /// Non-PDF registers use printDuplicateReceipt. PDF registers send directIO 8002 with data
        /// made of DDMMYY, the receipt number twice as four digits, and a trailing "0". Errors are
        /// shown to the user here and also left in Risposta.
        /// </summary>
        public void RistampaScontrinoCustomWS()
        {
            ObservableCollection<string> elencocomandi = new();

            elencocomandi.Add(TestataCustomWS());
            XmlDocument XMLDoc;
            if (!RegistratoreTelematico.swPDF)
            {
                elencocomandi.Add("<printerFiscalReceipt>");
                elencocomandi.Add("<printDuplicateReceipt />");
                elencocomandi.Add("</printerFiscalReceipt>");
            }
            else
            {
                elencocomandi.Add("<printerCommand>");
                string comando = string.Empty;
                // Example: date 2024-03-15 and receipt "34" give data "150324003400340".
                comando = "<directIO command=\"8002\" data=\"";
                // DataScontrino must be parsable by Convert.ToDateTime under the current culture.
                // The call runs outside any try, so a bad value throws out of CollegaRT.
                DateTime giorno = Convert.ToDateTime(RispostaRT.DataScontrino);
                comando = comando + giorno.Day.ToString("00") + giorno.Month.ToString("00") + giorno.Year.ToString("0000").Substring(2, 2);
                comando = comando + System.Convert.ToInt32(RispostaRT.NrScontrino).ToString("0000") + System.Convert.ToInt32(RispostaRT.NrScontrino).ToString("0000");
                comando = comando + "0";
                comando += "\"></directIO>";
                elencocomandi.Add(comando);
                elencocomandi.Add("</printerCommand>");
            }
            XMLDoc = EseguiWSCustom(elencocomandi, "Copie");

            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) MessageBox.Show("Errore su stampa copia scontrino : " + RispostaRT.Risposta, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }

        #endregion

        #region PDF

        /// <summary>
        /// Builds the name from element 1 and downloads the PDF into memory, returning it
        /// base64-encoded in DocumentoPDF. Example: a line starting "15032024" with "0012" at 14
        /// and "0034" at 18 gives "20240315_Z0012_N0034_" plus the serial and ".pdf".
        /// </summary>
        private void ScaricoPDFCustomWS(ObservableCollection<string> comandi)
        {
            #region Nome file da scaricare

            // The first eight characters are rearranged to YYYYMMDD. The line must have at least
            // 22 characters.
            string nomefilepdf = comandi[1].Substring(4, 4) + comandi[1].Substring(2, 2) + comandi[1].Substring(0, 2);
            nomefilepdf = nomefilepdf + "_Z" + comandi[1].Substring(14, 4);
            nomefilepdf = nomefilepdf + "_N" + comandi[1].Substring(18, 4);
            nomefilepdf = nomefilepdf + "_" + RegistratoreTelematico.RTMatricola;
            nomefilepdf += ".pdf";
            #endregion

            #region Nome Percorso file da salvare
            string nomerepertorio = Path.GetTempPath();
            string pathsalvataggio = nomerepertorio + nomefilepdf;
            string pathdescarico = "http://" + RegistratoreTelematico.RTIndirizzoIP + "/PDFEX/" + nomefilepdf;
            #endregion
            try
            {
                // The serial is used as both user name and password. Any failure becomes a
                // "scarico pdf" error.
                using (var client = new WebClient())
                {
                    client.Credentials = new NetworkCredential(RegistratoreTelematico.RTMatricola, RegistratoreTelematico.RTMatricola);
                    byte[] PDFByteArray = client.DownloadData(pathdescarico);
                    RispostaRT.DocumentoPDF = Convert.ToBase64String(PDFByteArray);
                }
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
        }

        /// <summary>
        /// Asks the device to delete PDFEX/&lt;name&gt; with deleteDematerialized. The name uses
        /// the same date layout as the download, but here the closure is read at 8 to 11 and the
        /// receipt at 12 to 15.
        /// </summary>
        private void CancellaPDFCustomWS(ObservableCollection<string> comandi)
        {
            #region Nome file da scaricare

            string nomefilepdf = comandi[1].Substring(4, 4) + comandi[1].Substring(2, 2) + comandi[1].Substring(0, 2);
            // Example: "15032024" followed by "0012" and "0034" gives "20240315_Z0012_N0034_" plus
            // the serial and ".pdf".
            nomefilepdf = nomefilepdf + "_Z" + comandi[1].Substring(8, 4);
            nomefilepdf = nomefilepdf + "_N" + comandi[1].Substring(12, 4);
            nomefilepdf = nomefilepdf + "_" + RegistratoreTelematico.RTMatricola;
            nomefilepdf += ".pdf";
            #endregion

            #region comando cancellazione pdf

            ObservableCollection<string> comandiws = new();

            comandiws.Add(TestataCustomWS());
            comandiws.Add("<printerCommand>");
            // Any error from the delete stays in Risposta for CollegaRT to log.
            comandiws.Add("   <deleteDematerialized file =" + Quote + "PDFEX/" + nomefilepdf + Quote + "/>");
            comandiws.Add("</printerCommand>");
            XmlDocument XMLDoc = EseguiWSCustom(comandiws, "CPDF");

            if (!string.IsNullOrEmpty(RispostaRT.Risposta))
            {
            }
            #endregion
        }
        #endregion
        /// <summary>
        /// XML declaration line placed first in every CWSRT request.
        /// </summary>
        private string TestataCustomWS()
        {
            return "<?xml version=" + Quote + "1.0" + Quote + " encoding=" + Quote + "utf-8" + Quote + "?>";
        }

        #endregion
        #endregion
        #region Olivetti Web Service

        /// <summary>
        /// Posts to oli_webservice.cgi and reads ActionResultStr and ActionResultCode from
        /// soap:Envelope/soap:Body/EcrTickets. A code other than "1000" becomes an error built from
        /// text and code. Codes 1007, 1098 and 1998 also reread the receipt state and set
        /// swFineCarta. The request body is written before the try, so a connection failure at that
        /// point throws to the caller of CollegaRT.
        /// </summary>
        public XmlDocument EseguiWSOlivettiWS(ObservableCollection<string> elencocomandi, string funzione)
        {
            string comandi = CreaComandiWS(elencocomandi);
            RispostaRT.Risposta = string.Empty;
            string codrisp = string.Empty;
            string risposta = string.Empty;

            byte[] byteArray = Encoding.ASCII.GetBytes(comandi);
            HttpWebRequest request = WebRequest.Create("http://" + RegistratoreTelematico.RTIndirizzoIP + "/oli_webservice.cgi") as HttpWebRequest;
            request.Method = "POST";
            request.ContentType = "text/xml";
            request.Headers.Add("Accept-Charset", "utf-8");
            request.ContentLength = byteArray.Length;
            // This ServicePointManager setting is process-wide, so it applies to every later
            // HttpWebRequest in the application.
            ServicePointManager.Expect100Continue = false;
            Stream dataStream = request.GetRequestStream();
            dataStream.Write(byteArray, 0, byteArray.Length);
            dataStream.Close();
            XmlDocument XMLDoc = new();
            string RispostaCarta = string.Empty;
            try
            {
                HttpWebResponse reader = request.GetResponse() as HttpWebResponse;
                StreamReader stream = new(reader.GetResponseStream());
                RispostaCarta = stream.ReadToEnd();
                XMLDoc.LoadXml(RispostaCarta);
                foreach (XmlNode node in XMLDoc)
                {
                    if (node.Name == "soap:Envelope")
                        foreach (XmlNode body in node)
                        {
                            if (body.Name == "soap:Body")
                                foreach (XmlNode node1 in body)
                                {
                                    if (node1.Name == "EcrTickets")
                                        foreach (XmlNode childnode1 in node1)
                                        {
                                            if (childnode1.Name == "ActionResultStr") risposta = childnode1.InnerText;
                                            if (childnode1.Name == "ActionResultCode") codrisp = childnode1.InnerText;
                                        }
                                }
                        }
                }

            }
            catch (WebException ex)
            {
                RispostaRT.Risposta = "Errore - " + funzione + " : " + ex.Message;
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "Errore - " + funzione + " : " + ex.Message;
            }
            // Example: code "1007" with text "X" gives "Errore - Matricola - X,1007". The
            // "Matricola" label is used for every function.
            if (!string.IsNullOrEmpty(codrisp) && codrisp != "1000") ImpostaErroreOlivettiWs("Errore - Matricola - ", risposta, codrisp);

            // LeggiStatoOlivettiWS sends its own request, which starts by clearing Risposta. After
            // it returns, Risposta reflects that status request.
            if (codrisp == "1007" || codrisp == "1098" || codrisp == "1998")
            {
                LeggiStatoOlivettiWS();
                swFineCarta = true;
            }
            // For "CMD" the raw response text replaces Risposta, including any error set above.
            if (funzione == "CMD") RispostaRT.Risposta = RispostaCarta;
            return XMLDoc;
        }

        /// <summary>
        /// Sends the list once, with no paper or open-receipt checks. When an element equals
        /// "GETDATE" exactly and the call succeeded, extraInfo of cmdResult 0 is reported as "CMD :
        /// " text.
        /// </summary>
        private void EseguiComandiOlivettiWS(ObservableCollection<string> elencocomandi, string funzione)
        {
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocomandi, funzione);

            // Contains compares whole elements, so an element "<GETDATE/>" does not match.
            if (string.IsNullOrEmpty(RispostaRT.Risposta) && elencocomandi.Contains("GETDATE"))
                RispostaRT.Risposta = RispostaRT.Risposta = "CMD : " + LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");

        }

        /// <summary>
        /// Shows one notice, then polls the paper every second until it reads "0". For V, AN and
        /// RS, receipt states 42 to 46, 48 and 49 reset the document, and any other state raises
        /// RTNumeroCopie to at least 2. Nothing in this class calls it.
        /// </summary>
        private void CambioRotoloOlivettiWS(string funzione)
        {
            bool swcarta = false;
            MessageBox.Show("Attenzione cambiare rotolo carta ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            while (!swcarta)
            {
                string ctrcarta = CtrCartaOlivettiWS();
                if (ctrcarta == "0")
                {
                    if (funzione == "V" || funzione == "AN" || funzione == "RS")
                    {
                        // When the state is not one that gets a reset, the copy count is raised
                        // instead, so the copy loop prints another receipt.
                        if (StatoRicevuta == "42" || StatoRicevuta == "43" || StatoRicevuta == "44" || StatoRicevuta == "45" || StatoRicevuta == "46" || StatoRicevuta == "48" || StatoRicevuta == "49")
                            ResetDocumentoOlivettiWS();
                        else if (Libreria.FunzioniNumeriche.ToInt(RegistratoreTelematico.RTNumeroCopie) < 2) RegistratoreTelematico.RTNumeroCopie = 2;
                    }
                    swcarta = true;
                }
                System.Threading.Thread.Sleep(1000);
            }
        }
        /// <summary>
        /// Builds an EcrTickets PRINTRECOVERY request and posts it through EseguiWSCustom. The
        /// returned document is not read.
        /// </summary>
        public void ResetDocumentoOlivettiWS()
        {
            ObservableCollection<string> elencocomandi = new();

            elencocomandi.Add("<EcrTickets>");
            elencocomandi.Add("   <CMD>");
            elencocomandi.Add("      <PRINTRECOVERY/>");
            elencocomandi.Add("   </CMD>");
            elencocomandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, "RD");
        }

        /// <summary>
        /// Example: message "Errore - Matricola - ", text " X " and code "1007" give "Errore -
        /// Matricola - X,1007".
        /// </summary>
        private void ImpostaErroreOlivettiWs(string messaggio, string errore, string nrerrore)
        {
            RispostaRT.Risposta = messaggio + errore.Trim() + "," + nrerrore.Trim();
        }

        /// <summary>
        /// Looks for nomenodo inside the cmdResult whose cmdIndex equals the given index. cmdIndex
        /// must come before the value inside that cmdResult. With a null index, nomenodo is read
        /// directly under EcrTickets instead. If several results match, the last one wins. No match
        /// returns an empty string.
        /// </summary>
        private string LeggiValoreOlivettiWS(XmlDocument XMLDoc, string cmdIndex, string nomenodo)
        {
            string retvalue = string.Empty;
            bool resset = false;
            foreach (XmlNode node in XMLDoc)
            {
                if (node.Name == "soap:Envelope")
                    foreach (XmlNode body in node)
                    {
                        if (body.Name == "soap:Body")
                            foreach (XmlNode node1 in body)
                            {
                                if (node1.Name == "EcrTickets")
                                    foreach (XmlNode childnode1 in node1)
                                    {
                                        // In this class the method is always called with an index,
                                        // so this direct read is not used here.
                                        if (cmdIndex == null && childnode1.Name == nomenodo) retvalue = childnode1.InnerText;
                                        if (childnode1.Name == "cmdResult")
                                            foreach (XmlNode childnode2 in childnode1)
                                            {
                                                // resset stays true until a matching value is read.
                                                // A cmdIndex match with no value after it can
                                                // therefore let a later cmdResult's value be taken.
                                                if (childnode2.Name == "cmdIndex" && childnode2.InnerText == cmdIndex) resset = true;
                                                if (childnode2.Name == nomenodo && resset)
                                                {
                                                    retvalue = childnode2.InnerText;
                                                    resset = false;
                                                }
                                            }
                                    }
                            }
                    }
            }
            return retvalue;
        }
        /// <summary>
        /// Sends GETFISSTATUS and stores extraInfo of result 0 in StatoRicevuta.
        /// </summary>
        public void LeggiStatoOlivettiWS()
        {
            ObservableCollection<string> elencocommandi = new();

            elencocommandi.Add("<EcrTickets>");
            elencocommandi.Add("   <CMD>");
            elencocommandi.Add("      <GETFISSTATUS/>");
            elencocommandi.Add("   </CMD>");
            elencocommandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocommandi, "Stato");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            StatoRicevuta = LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");
        }
        /// <summary>
        /// One request with four sub-commands. Result 0 is the serial, kept only when none is
        /// known. Results 1 to 3 build the model as "&lt;1&gt; R. &lt;2&gt; &lt;3&gt;".
        /// </summary>
        public void LeggiMatricolaOlivettiWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("<EcrTickets>");
            elencocomandi.Add("   <CMD>");
            elencocomandi.Add("      <GETINFO_RT>");
            elencocomandi.Add("         <OPTYPE>2</OPTYPE>");
            elencocomandi.Add("      </GETINFO_RT>");
            elencocomandi.Add("      <E_GETECRINFO>");
            elencocomandi.Add("         <ATTRIBUTE>1</ATTRIBUTE>");
            elencocomandi.Add("      </E_GETECRINFO>");
            elencocomandi.Add("      <E_GETECRINFO>");
            elencocomandi.Add("         <ATTRIBUTE>8</ATTRIBUTE>");
            elencocomandi.Add("      </E_GETECRINFO>");
            elencocomandi.Add("      <E_GETECRINFO>");
            elencocomandi.Add("         <ATTRIBUTE>9</ATTRIBUTE>");
            elencocomandi.Add("      </E_GETECRINFO>");
            elencocomandi.Add("   </CMD>");
            elencocomandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocomandi, "Matricola");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;

            // The configured serial wins over the one read from the device.
            if (string.IsNullOrEmpty(RispostaRT.Matricola)) RispostaRT.Matricola = LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");
            RispostaRT.Modello = LeggiValoreOlivettiWS(XMLDoc, "1", "extraInfo");
            RispostaRT.Modello = RispostaRT.Modello + " R. " + LeggiValoreOlivettiWS(XMLDoc, "2", "extraInfo");
            RispostaRT.Modello = RispostaRT.Modello + " " + LeggiValoreOlivettiWS(XMLDoc, "3", "extraInfo");
        }

        /// <summary>
        /// Sends one request with two queries. The closure number is the first four digits of
        /// result 0 minus one. The closure date is today minus the day count in result 1, at the
        /// current time.
        /// </summary>
        public void LeggiChiusuraOlivettiWS()
        {
            ObservableCollection<string> elencocomandi = new();

            elencocomandi.Add("<EcrTickets>");
            elencocomandi.Add("   <CMD>");
            elencocomandi.Add("      <GETINFO_RT>");
            elencocomandi.Add("         <OPTYPE>6</OPTYPE>");
            elencocomandi.Add("         <ATTRIBUTE>3</ATTRIBUTE>");
            elencocomandi.Add("      </GETINFO_RT>");
            elencocomandi.Add("      <GETINFO>");
            elencocomandi.Add("         <ATTRIBUTE>11</ATTRIBUTE>");
            elencocomandi.Add("      </GETINFO>");
            elencocomandi.Add("   </CMD>");
            elencocomandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocomandi, "Chiusura");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            string nudocrisp = LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");
            // Example: result 0 starting "0013" gives NumeroUltimaChiusura 12.
            if (!string.IsNullOrEmpty(nudocrisp)) RispostaRT.NumeroUltimaChiusura = System.Convert.ToInt32(nudocrisp.Substring(0, 4)) - 1;
            nudocrisp = LeggiValoreOlivettiWS(XMLDoc, "1", "extraInfo");
            // Example: a result 1 of "2" gives the current date and time two days ago. An empty or
            // non-numeric value makes Convert.ToInt32 throw.
            RispostaRT.DataUltimaChiusura = DateTime.Now.AddDays(System.Convert.ToInt32(nudocrisp) * -1);
        }

        /// <summary>
        /// Sends GETPRNSTATUS and returns extraInfo of result 0. "11" is mapped to "1", the value
        /// that starts a roll change elsewhere. Other values pass through unchanged, and an error
        /// gives an empty string.
        /// </summary>
        public string CtrCartaOlivettiWS()
        {
            string risposta = string.Empty;
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("<EcrTickets>");
            elencocomandi.Add("   <CMD>");
            elencocomandi.Add("      <GETPRNSTATUS/>");
            elencocomandi.Add("   </CMD>");
            elencocomandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocomandi, "FC");
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                risposta = LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");
                // Only "11" is translated. A device answer "0" is returned as is.
                if (risposta == "11") risposta = "1";
            }
            return risposta;
        }
        /// <summary>
        /// Reads the serial from result 0, used only when none is known. Closure and receipt
        /// numbers come from result 1. The date comes from result 2, read as DDMMYYYYhhmmss.
        /// </summary>
        public void LeggiScontrinoOlivettiWS()
        {
            ObservableCollection<string> elencocomandi = new();

            elencocomandi.Add("<EcrTickets>");
            elencocomandi.Add("   <CMD>");
            elencocomandi.Add("      <GETINFO_RT>");
            elencocomandi.Add("         <OPTYPE>2</OPTYPE>");
            elencocomandi.Add("      </GETINFO_RT>");
            elencocomandi.Add("      <GETINFO_RT>");
            elencocomandi.Add("         <OPTYPE>6</OPTYPE>");
            elencocomandi.Add("         <ATTRIBUTE>3</ATTRIBUTE>");
            elencocomandi.Add("      </GETINFO_RT>");
            elencocomandi.Add("      <GETDATE/>");
            elencocomandi.Add("   </CMD>");
            elencocomandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocomandi, "FC");
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                string stringa = string.Empty;
                stringa = LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");
                if (string.IsNullOrEmpty(RispostaRT.Matricola)) RispostaRT.Matricola = stringa;
                stringa = LeggiValoreOlivettiWS(XMLDoc, "1", "extraInfo");
                if (!string.IsNullOrEmpty(stringa))
                {
                    // Closure is characters 0 to 3 and receipt 5 to 8, with the character at 4
                    // skipped. Example: "0012-0034" gives "0012" and "0034".
                    RispostaRT.NrChiusura = System.Convert.ToInt32(stringa.Substring(0, 4)).ToString("0000");
                    RispostaRT.NrScontrino = System.Convert.ToInt32(stringa.Substring(5, 4)).ToString("0000");
                }
                stringa = LeggiValoreOlivettiWS(XMLDoc, "2", "extraInfo");
                // Example: "15032024103000" gives "2024-03-15T10:30:00".
                if (!string.IsNullOrEmpty(stringa)) RispostaRT.DataScontrino = stringa.Substring(4, 4) + "-" + stringa.Substring(2, 2) + "-" + stringa.Substring(0, 2) + "T" + stringa.Substring(8, 2) + ":" + stringa.Substring(10, 2) + ":" + stringa.Substring(12, 2);
            }
        }

        /// <summary>
        /// Sends CANCEL_RT with the given OPTYPE. DOCNUM is closure plus receipt (eight digits),
        /// and date and serial come from RispostaRT. extraInfo of result 0 goes to RispostaDatiRT,
        /// which CollegaRT interprets.
        /// </summary>
        public void LeggiVerificaAnnulloOlivettiWS(string tipo)
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("<EcrTickets>");
            elencocomandi.Add("   <CMD>");
            elencocomandi.Add("      <CANCEL_RT>");
            elencocomandi.Add("         <OPTYPE>" + tipo + "</OPTYPE>");
            elencocomandi.Add("         <TYPE>1</TYPE>");
            elencocomandi.Add("         <SERIES></SERIES>");
            // Example: closure "0012" and receipt "0034" give DOCNUM 00120034.
            elencocomandi.Add("         <DOCNUM>" + RispostaRT.NrChiusura + RispostaRT.NrScontrino + "</DOCNUM>");
            elencocomandi.Add("         <DOCDATE>" + RispostaRT.DataScontrino + "</DOCDATE>");
            elencocomandi.Add("         <SERIALNUM_RT>" + RispostaRT.Matricola + "</SERIALNUM_RT>");
            elencocomandi.Add("      </CANCEL_RT>");
            elencocomandi.Add("   </CMD>");
            elencocomandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocomandi, "FC");
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                string stringa = string.Empty;
                RispostaDatiRT = LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");
            }
        }

        /// <summary>
        /// Same layout as LeggiVerificaAnnulloOlivettiWS, but with E_RETGOODS_RT and a fixed OPTYPE
        /// 4. The answer in RispostaDatiRT decides in CollegaRT whether the return is sent.
        /// </summary>
        public void LeggiVerificaStornoOlivettiWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("<EcrTickets>");
            elencocomandi.Add("   <CMD>");
            elencocomandi.Add("      <E_RETGOODS_RT>");
            elencocomandi.Add("         <OPTYPE>4</OPTYPE>");
            elencocomandi.Add("         <DOCNUM>" + RispostaRT.NrChiusura + RispostaRT.NrScontrino + "</DOCNUM>");
            elencocomandi.Add("         <DOCDATE>" + RispostaRT.DataScontrino + "</DOCDATE>");
            elencocomandi.Add("         <SERIES></SERIES>");
            elencocomandi.Add("         <TYPE>1</TYPE>");
            elencocomandi.Add("         <SERIALNUM_RT>" + RispostaRT.Matricola + "</SERIALNUM_RT>");
            elencocomandi.Add("      </E_RETGOODS_RT>");
            elencocomandi.Add("   </CMD>");
            elencocomandi.Add("</EcrTickets>");
            XmlDocument XMLDoc = EseguiWSOlivettiWS(elencocomandi, "FC");
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                string stringa = string.Empty;
                RispostaDatiRT = LeggiValoreOlivettiWS(XMLDoc, "0", "extraInfo");
            }
        }

        #endregion
        #region Epson Web Service
        /// <summary>
        /// Checks the paper first. If it is out, CambioRotoloEpson waits for paper, and then a
        /// second notice and poll loop run again. The list is then sent until no paper-out is
        /// reported. Each pass reads responseData and, for V, AN and RS, the receipt fields. A
        /// request error returns at once.
        /// </summary>
        public void EseguiComandiEpson(ObservableCollection<string> elencocomandi, string funzione)
        {
            // CtrCartaEpson sends its own request, which also fills StatoRicevuta and may set
            // swFineCarta from printerStatus.
            if (CtrCartaEpson() == "1")
            {
                CambioRotoloEpson("Rotolo");
                bool swcarta = false;
                MessageBox.Show("Attenzione cambiare rotolo carta ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                while (!swcarta)
                {
                    string ctrcarta = CtrCartaEpson();
                    if (ctrcarta == "0") swcarta = true;
                    System.Threading.Thread.Sleep(1000);
                }
            }
            // The send loop runs only while swFineCarta is false. CollegaRT clears it at the start
            // of each call, and CambioRotoloEpson clears it after a roll change.
            while (!swFineCarta)
            {
                XmlDocument XMLDoc = EseguiWSEpson(elencocomandi, funzione);
                if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
                RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", funzione);
                // CambioRotoloEpson always clears the flag, so after a paper change the whole list
                // is sent again.
                if (swFineCarta) CambioRotoloEpson(funzione);
                else swFineCarta = true;
            }
        }

        /// <summary>
        /// Posts the SOAP envelope to fpmate.cgi for the local printer with a timeout parameter of
        /// 10000. It returns the parsed document whenever a reply arrives, even when success is
        /// false, and returns null when the request or the parsing fails.
        /// </summary>
        public XmlDocument EseguiWSEpson(ObservableCollection<string> elencocomandi, string funzione)
        {
            string comandi = CreaComandiWS(elencocomandi);
            RispostaRT.Risposta = string.Empty;
            byte[] byteArray = Encoding.ASCII.GetBytes(comandi);
            // devid and timeout travel in the query string, not in the envelope.
            WebRequest webRequest = WebRequest.Create("http://" + RegistratoreTelematico.RTIndirizzoIP + "/cgi-bin/fpmate.cgi?devid=local_printer&timeout=10000");
            HttpWebRequest request = webRequest as HttpWebRequest;
            request.Method = "POST";
            request.ContentType = "text/xml";
            request.Headers.Add("Accept-Charset", "utf-8");
            request.ContentLength = byteArray.Length;
            // The body is written before the try, so a failure to connect throws out of this
            // method.
            Stream dataStream = request.GetRequestStream();
            dataStream.Write(byteArray, 0, byteArray.Length);
            dataStream.Close();
            XmlDocument XMLDoc = new();
            try
            {
                HttpWebResponse reader = request.GetResponse() as HttpWebResponse;
                StreamReader stream = new(reader.GetResponseStream());
                string RispostaCarta = stream.ReadToEnd();
                XMLDoc.LoadXml(RispostaCarta);

                bool swsucces = true;
                string nererrore = string.Empty;
                string desrispostaclass = string.Empty;
                foreach (XmlNode node in XMLDoc)
                {
                    if (node.Name == "soapenv:Envelope")
                        foreach (XmlNode body in node)
                        {
                            if (body.Name == "soapenv:Body")
                                foreach (XmlNode node1 in body)
                                {
                                    if (node1.Name == "response")
                                    {
                                        foreach (XmlAttribute att in node1.Attributes)
                                        {
                                            if (att.Name == "success") swsucces = System.Convert.ToBoolean(att.Value);
                                            // As in EseguiWSCustom, code and status are kept only
                                            // when success appears before them among the
                                            // attributes.
                                            if (att.Name == "code" && !swsucces) nererrore = att.Value;
                                            if (att.Name == "status" && !swsucces) desrispostaclass = att.Value;
                                        }
                                    }
                                }
                        }
                }

                // The mapped text comes from the status attribute, with the code as fallback.
                // Example: status "02" with function "V" gives "Errore - V : 02 - Controllare
                // carta RT".
                if (!swsucces) RispostaRT.Risposta = "Errore - " + funzione + " : " + desrispostaclass + " - " + ImpostaErroreEpson(nererrore, desrispostaclass);
                reader.Close();
                stream.Close();
                return XMLDoc;
            }
            catch (WebException ex)
            {
                RispostaRT.Risposta = "Errore - " + funzione + " : " + ex.Message;
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "Errore - " + funzione + " : " + ex.Message;
            }
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) SwLogRt.WriteLine(XMLDoc);
            // The catch paths log the empty document and return null.
            return null;
        }

        /// <summary>
        /// The first parameter receives the code attribute and the second the status attribute. The
        /// switch tests the status, and an unknown status returns the trimmed code.
        /// </summary>
        private string ImpostaErroreEpson(string errore, string nrerrore)
        {
            string messaggio = errore.Trim();
            switch (nrerrore)
            {
                case "01":
                case "04":
                case "05":
                case "06":
                case "31":
                case "32":
                case "33":
                case "36":
                    messaggio = "Non usato";
                    break;
                case "02":
                    messaggio = "Controllare carta RT";
                    break;
                case "03":
                    messaggio = "RT offline";
                    break;
                case "07":
                    messaggio = "Errore di comunicazione";
                    break;
                case "08":
                    messaggio = "Tasto errato";
                    break;
                case "10":
                    messaggio = "Formato data errata";
                    break;
                case "11":
                    messaggio = "Comando con sequenza errata";
                    break;
                case "12":
                    messaggio = "Dati inesistenti";
                    break;
                case "13":
                    messaggio = "Valore errato";
                    break;
                case "14":
                    messaggio = "Manca matricola";
                    break;
                case "15":
                    messaggio = "PLU gia' esistente";
                    break;
                case "16":
                    messaggio = "Errore non previsto";
                    break;
                case "17":
                    messaggio = "Operazione non eseguibile adesso";
                    break;
                case "18":
                    messaggio = "Operazione non possibile";
                    break;
                case "19":
                    messaggio = "Comando Obsoleto";
                    break;
                case "20":
                    messaggio = "Superato valore massimo comando";
                    break;
                case "21":
                    messaggio = "Superato valore massimo";
                    break;
                case "22":
                    messaggio = "Comando non programmato";
                    break;
                case "23":
                    messaggio = "Superato limite massimo righi(1000)";
                    break;
                case "24":
                    messaggio = "Superato limite massico righi(1000)";
                    break;
                case "25":
                    messaggio = "Manca operatore";
                    break;
                case "26":
                    messaggio = "Prelievo valore massimo in cassa";
                    break;
                case "27":
                    messaggio = "Valore vendita maggiore valore massimo reparto";
                    break;
                case "28":
                    messaggio = "PC non connesso";
                    break;
                case "29":
                    messaggio = "Manca modulo";
                    break;
                case "30":
                    messaggio = "CheckSum errato";
                    break;
                case "34":
                    messaggio = "Manca attivazione";
                    break;
                case "35":
                    messaggio = "Problema di connessione";
                    break;
                case "37":
                    messaggio = "Rimuovere modulo";
                    break;
                case "38":
                    messaggio = "EFT-POS in errore";
                    break;
                case "39":
                    messaggio = "Documento gia' annullato";
                    break;
                case "40":
                    messaggio = "Documenti gia' reso";
                    break;
                case "41":
                    messaggio = "Documento di annullo : tipo non valido";
                    break;
                case "42":
                    messaggio = "Documento di annullo : tipo non valido";
                    break;
            }

            return messaggio;
        }

        /// <summary>
        /// Shows one notice, then polls the paper every second until CtrCartaEpson reports "0". For
        /// V, AN and RS, a StatoRicevuta of "0", "2" or "3" resets the document. Otherwise
        /// RTNumeroCopie is raised to at least 2 so another copy is printed. The flag is always
        /// cleared at the end.
        /// </summary>
        private void CambioRotoloEpson(string funzione)
        {
            bool swcarta = false;
            MessageBox.Show("Attenzione cambiare rotolo carta ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            while (!swcarta)
            {
                string ctrcarta = CtrCartaEpson();
                if (ctrcarta == "0")
                {
                    if (funzione == "V" || funzione == "AN" || funzione == "RS")
                    {
                        // StatoRicevuta comes from the fourth printerStatus character read during
                        // the paper checks.
                        if (StatoRicevuta == "0" || StatoRicevuta == "2" || StatoRicevuta == "3")
                            ResetDocumentoEpson();
                        else if (Libreria.FunzioniNumeriche.ToInt(RegistratoreTelematico.RTNumeroCopie) < 2) RegistratoreTelematico.RTNumeroCopie = 2;
                    }
                    swcarta = true;
                }
                System.Threading.Thread.Sleep(1000);
            }
            // Clearing the flag makes EseguiComandiEpson send the whole list again.
            swFineCarta = false;
        }

        /// <summary>
        /// Builds a directIO 1088 envelope and posts it through EseguiWSCustom. The returned
        /// document is not read.
        /// </summary>
        public void ResetDocumentoEpson()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<directIO command=\"1088\" data=\"01\"/>");
            elencocomandi.Add("</printerCommand>");
            elencocomandi = PiedeEpson(elencocomandi);
            XmlDocument XMLDoc = EseguiWSCustom(elencocomandi, "RD");
        }

        /// <summary>
        /// Starts from the directIO 3217 payload. When no serial is known, a queryPrinterStatus
        /// request adds rtType, and the serial is assembled from payload characters 10 and 11,
        /// rtType, characters 8 and 9, and characters 2 to 7. Characters 8 and 9 also select the
        /// model name. A directIO 1074 request then appends the release.
        /// </summary>
        public void LeggiMatricolaEpson()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<directIO command=\"3217\" data =\"01\"/>");
            elencocomandi.Add("</printerCommand>");
            elencocomandi = PiedeEpson(elencocomandi);
            XmlDocument XMLDoc = EseguiWSEpson(elencocomandi, "RT");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;

            RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", "Matr");
            // The serial is assembled only when none is known, so the configured value wins.
            if (string.IsNullOrEmpty(RispostaRT.Matricola))
            {
                elencocomandi = TestataEpson(elencocomandi);
                elencocomandi.Add("<printerCommand>");
                elencocomandi.Add("<queryPrinterStatus operator=\"1\" statusType =\"1\"/>");
                elencocomandi.Add("</printerCommand>");
                elencocomandi = PiedeEpson(elencocomandi);
                XMLDoc = EseguiWSEpson(elencocomandi, "matricola");
                if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
                // RispostaDatiRT still holds the 3217 payload here. The status reply is read only
                // for rtType. Example: payload "xx123456ABCD" with rtType "R" gives "CD" + "R" +
                // "AB" + "123456".
                RispostaRT.Matricola = RispostaDatiRT.Substring(10, 2);
                RispostaRT.Matricola += LeggiDatiRispostaEpson(XMLDoc, "rtType", "Matr");
                RispostaRT.Matricola += RispostaDatiRT.Substring(8, 2);
                RispostaRT.Matricola += RispostaDatiRT.Substring(2, 6);
            }

            // A code not in the list leaves Modello unchanged. The release text is still appended
            // to it.
            switch (RispostaDatiRT.Substring(8, 2))
            {
                case "EM":
                    RispostaRT.Modello = "FP-90 II";
                    break;
                case "EO":
                    RispostaRT.Modello = "FP-81";
                    break;
                case "ER":
                    RispostaRT.Modello = "FP-H6000";
                    break;
                case "EX":
                    RispostaRT.Modello = "FP-81II";
                    break;
                case "EY":
                    RispostaRT.Modello = "FP-90III";
                    break;
                case "EA":
                    RispostaRT.Modello = "RT Server";
                    break;
                case "EB":
                    RispostaRT.Modello = "FP-81II RT NATIVO";
                    break;
                case "EC":
                    RispostaRT.Modello = "FP-90III RT NATIVO";
                    break;
            }
            // TestataEpson discards the previous lines and starts a fresh envelope.
            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<directIO command=\"1074\" data =\"01\"/>");
            elencocomandi.Add("</printerCommand>");
            elencocomandi = PiedeEpson(elencocomandi);
            XMLDoc = EseguiWSEpson(elencocomandi, "REL");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", "Matr");
            // Example: a 1074 payload starting "xx12345" gives " Rel.  12345".
            RispostaRT.Modello += " Rel.  " + RispostaDatiRT.Substring(2, 5);
        }

        /// <summary>
        /// Sends directIO 2052 and takes payload characters 14 to 17 as NumeroUltimaChiusura.
        /// </summary>
        public void UltChiusuraEpson()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<directIO command=\"2052\"/>");
            elencocomandi.Add("</printerCommand>");
            elencocomandi = PiedeEpson(elencocomandi);
            XmlDocument XMLDoc = EseguiWSEpson(elencocomandi, "UC");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", "UC");
            // A payload shorter than 18 characters throws here.
            RispostaRT.NumeroUltimaChiusura = System.Convert.ToInt32(RispostaDatiRT.Substring(14, 4));
        }

        /// <summary>
        /// Sends directIO 1074 and returns "1" when payload character 12 is "3", otherwise "0".
        /// </summary>
        public string CtrCartaEpson()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<directIO command=\"1074\" data =\"01\"/>");
            elencocomandi.Add("</printerCommand>");
            elencocomandi = PiedeEpson(elencocomandi);
            XmlDocument XMLDoc = EseguiWSEpson(elencocomandi, "Carta");
            string carta = "0";
            RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", "FC");
            // The same 1074 request gives the release in LeggiMatricolaEpson, where it is read at
            // a different position.
            if (RispostaDatiRT.Substring(12, 1) == "3") carta = "1";
            return carta;
        }
        /// <summary>
        /// Walks soapenv:Envelope/soapenv:Body/response/addInfo. While no error is set, it fills
        /// fields according to funzione. V, AN and RS fill closure, receipt number and date. QPS
        /// joins three file counters. DT builds DDMMYYhhmm. Any other function returns the text of
        /// the nomefiglio element. printerStatus is read in every case.
        /// </summary>
        private string LeggiDatiRispostaEpson(XmlDocument XMLDoc, string nomefiglio, string funzione)
        {
            string retvalue = string.Empty;
            foreach (XmlNode node in XMLDoc)
            {
                if (node.Name == "soapenv:Envelope")
                    foreach (XmlNode body in node)
                    {
                        if (body.Name == "soapenv:Body")
                            foreach (XmlNode node1 in body)
                            {
                                if (node1.Name == "response")
                                    foreach (XmlElement childnode in node1.ChildNodes)
                                    {
                                        if (childnode.Name == "addInfo")
                                            foreach (XmlElement childnode1 in childnode.ChildNodes)
                                            {
                                                if (string.IsNullOrEmpty(RispostaRT.Risposta))
                                                {
                                                    // Only these functions write receipt fields into
                                                    // RispostaRT. The return value stays empty for them.
                                                    if (funzione == "V" || funzione == "AN" || funzione == "RS")
                                                    {
                                                        // Numbers are padded to four digits. Example: "12"
                                                        // becomes "0012".
                                                        if (childnode1.Name == "zRepNumber") RispostaRT.NrChiusura = childnode1.InnerText.PadLeft(4, '0');
                                                        if (childnode1.Name == "fiscalReceiptNumber") RispostaRT.NrScontrino = childnode1.InnerText.PadLeft(4, '0');
                                                        if (childnode1.Name == "fiscalReceiptDate") RispostaRT.DataScontrino = System.Convert.ToDateTime(childnode1.InnerText).ToString("yyyy-MM-dd") + "T";
                                                        if (childnode1.Name == "fiscalReceiptTime")
                                                        {
                                                            // The time is appended after the "T" from the date.
                                                            // Example: "9:5" becomes "09:05:00", and "9" becomes
                                                            // "09:00:00".
                                                            string[] arrayora = childnode1.InnerText.Split(":");
                                                            RispostaRT.DataScontrino += arrayora[0].PadLeft(2, '0') + ":";
                                                            if (arrayora.Length == 2) RispostaRT.DataScontrino += arrayora[1].PadLeft(2, '0') + ":00";
                                                            else RispostaRT.DataScontrino += "00:00";
                                                        }
                                                    }
                                                    else if (funzione == "QPS")
                                                    {
                                                        // The three counters are concatenated in the order
                                                        // the elements appear. Example: "0", "1" and "0"
                                                        // give "010".
                                                        if (childnode1.Name == "rtFileToSend") retvalue += childnode1.InnerText;
                                                        if (childnode1.Name == "rtOldFileToSend") retvalue += childnode1.InnerText;
                                                        if (childnode1.Name == "rtFileRejected") retvalue += childnode1.InnerText;
                                                    }
                                                    else if (funzione == "DT")
                                                    {
                                                        // Each part is appended in the order it appears in
                                                        // the reply. Example: day 5, month 3, year 2024,
                                                        // hour 9 and minute 7 in that order give
                                                        // "0503240907".
                                                        if (childnode1.Name == "day") retvalue += System.Convert.ToInt32(childnode1.InnerText).ToString("00");
                                                        if (childnode1.Name == "month") retvalue += System.Convert.ToInt32(childnode1.InnerText).ToString("00");
                                                        if (childnode1.Name == "year") retvalue += System.Convert.ToInt32(childnode1.InnerText).ToString("0000").Substring(2, 2);
                                                        if (childnode1.Name == "hour") retvalue += System.Convert.ToInt32(childnode1.InnerText).ToString("00");
                                                        if (childnode1.Name == "minute") retvalue += System.Convert.ToInt32(childnode1.InnerText).ToString("00");
                                                    }
                                                    else
                                                        if (childnode1.Name == nomefiglio) retvalue = childnode1.InnerText;
                                                }
                                                // A first character of "3" marks paper-out. The
                                                // fourth character becomes StatoRicevuta, which
                                                // CambioRotoloEpson tests.
                                                if (childnode1.Name == "printerStatus")
                                                {
                                                    string stato = childnode1.InnerText;
                                                    if (stato.Substring(0, 1) == "3") swFineCarta = true;
                                                    StatoRicevuta = stato.Substring(3, 1);
                                                }
                                            }
                                    }
                            }
                    }
            }
            return retvalue;
        }

        /// <summary>
        /// Ignores the list passed in and returns a new one that opens the SOAP envelope and body.
        /// PiedeEpson closes both, and callers reassign the result.
        /// </summary>
        private ObservableCollection<string> TestataEpson(ObservableCollection<string> elencocomandi)
        {
            elencocomandi = new();
            elencocomandi.Add("<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\">");
            elencocomandi.Add("<s:Body>");
            return elencocomandi;
        }

        /// <summary>
        /// Appends the closing tags to the same list and returns it.
        /// </summary>
        private ObservableCollection<string> PiedeEpson(ObservableCollection<string> elencocomandi)
        {
            elencocomandi.Add("</s:Body>");
            elencocomandi.Add("</s:Envelope>");
            return elencocomandi;
        }

        /// <summary>
        /// Sends printDuplicateReceipt with an empty operator. An error stays in Risposta, where
        /// the copy loop in CollegaRT clears it and stops.
        /// </summary>
        public void RistampaScontrinoEpson()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<printDuplicateReceipt operator=\"\" />");
            elencocomandi.Add("</printerCommand>");
            elencocomandi = PiedeEpson(elencocomandi);
            XmlDocument XMLDoc = EseguiWSEpson(elencocomandi, "Ristampa");
        }

        /// <summary>
        /// Reads the numbers after a void. Characters 2 to 5 of the directIO 1070 payload, minus
        /// one, give the receipt number. Characters 14 to 17 of the directIO 2052 payload, plus
        /// one, give the closure number.
        /// </summary>
        public void ScontrinoAnnulloEpson()
        {
            ObservableCollection<string> elencocomandi = new();

            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<directIO command=\"1070\" data=\"01\" />");
            elencocomandi.Add("</printerCommand>");

            elencocomandi = PiedeEpson(elencocomandi);
            XmlDocument XMLDoc = EseguiWSEpson(elencocomandi, "UC");
            RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", "UC");
            // Example: a payload "xx0035" gives NrScontrino "0034".
            RispostaRT.NrScontrino = (System.Convert.ToInt32(RispostaDatiRT.Substring(2, 4)) - 1).ToString("0000");

            elencocomandi = TestataEpson(elencocomandi);
            elencocomandi.Add("<printerCommand>");
            elencocomandi.Add("<directIO command=\"2052\"/>");
            elencocomandi.Add("</printerCommand>");
            elencocomandi = PiedeEpson(elencocomandi);
            XMLDoc = EseguiWSEpson(elencocomandi, "UC");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", "UC");
            // Example: "0012" at positions 14 to 17 gives NrChiusura "0013".
            RispostaRT.NrChiusura = (System.Convert.ToInt32(RispostaDatiRT.Substring(14, 4)) + 1).ToString("0000");

        }

        /// <summary>
        /// Sends the caller's envelope and builds the download address from responseData, then
        /// downloads the PDF into memory and returns it base64-encoded in DocumentoPDF.
        /// </summary>
        private void ScaricoPDFEpson(ObservableCollection<string> elencocomandi)
        {
            XmlDocument XMLDoc = EseguiWSEpson(elencocomandi, "PDF");
            if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            RispostaDatiRT = LeggiDatiRispostaEpson(XMLDoc, "responseData", "PDF");

            // Takes the text from index 159, trims it and splits it on ".pdf". The payload must
            // have at least 160 characters.
            string[] arrayscarico = RispostaDatiRT.Substring(159).Trim().Split(@".pdf");

            string pathdescarico = arrayscarico[1] + arrayscarico[0] + ".pdf";
            try
            {
                using (var client = new WebClient())
                {
                    byte[] PDFByteArray = client.DownloadData(pathdescarico);
                    RispostaRT.DocumentoPDF = Convert.ToBase64String(PDFByteArray);
                }
            }
            catch (System.ArgumentException ex)
            {
                
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
            catch (System.Net.WebException ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;

            }
            catch (System.NotSupportedException ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
        }
        #endregion

        #region Hydra Web Service
        /// <summary>
        /// Checks the paper first with "?/". A "2C" reply starts CambioRotoloHydraS, followed by a
        /// second notice and poll loop. The list is then sent through HydraWSEsegui. A "2C" answer
        /// to the last command sent marks paper-out, and after the roll change the flag is false
        /// again, so the whole list is resent.
        /// </summary>
        private void HydraWSEseguiCMD(ObservableCollection<string> elencocomandi, string funzione)
        {
            // The paper check goes through HydraWSEsegui, which clears Risposta before sending, so
            // no earlier error survives this step.
            if (CtrCartaHYdraWS() == "1")
            {
                CambioRotoloHydraS("Rotolo");
                bool swcarta = false;
                MessageBox.Show("Attenzione cambiare rotolo carta ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                while (!swcarta)
                {
                    string ctrcarta = CtrCartaHYdraWS();
                    if (ctrcarta == "0") swcarta = true;
                    System.Threading.Thread.Sleep(1000);
                }
            }
            while (!swFineCarta)
            {
                HydraWSEsegui(elencocomandi);
                // Only the reply to the last command sent is tested, because HydraWSEsegui resets
                // RispostaDatiRT for each command.
                if (RispostaDatiRT.Substring(0, 2) == "2C") swFineCarta = true;
                if (swFineCarta) CambioRotoloHydraS(funzione);
                else swFineCarta = true;
            }
        }
        /// <summary>
        /// Each command is sent as bridator own GET, with "/" and spaces escaped in the query string. It
        /// stops at the first error. A reply not starting "00" is described by
        /// ImpostaErroreWsHydra. An empty reply makes Substring throw.
        /// </summary>
        private void HydraWSEsegui(ObservableCollection<string> elencocomandi)
        {
            string op = string.Empty;
            RispostaRT.Risposta = string.Empty;
            string url = "http://" + RegistratoreTelematico.RTIndirizzoIP + "/_io?cmd=4&js=0&pkt=";

            foreach (string comando in elencocomandi)
            {
                // Reset for every command, so after the loop RispostaDatiRT and swFineCarta
                // describe the last command sent.
                RispostaDatiRT = string.Empty;
                swFineCarta = false;
                // Only "/" and spaces are escaped, and a newline is appended. Example: "X/" is
                // sent as pkt=X%2F followed by the newline.
                op = comando.Trim().Replace("/", "%2F").Replace(" ", "%20") + Environment.NewLine;
                try
                {
                    // A new GET is created for each command, with the command carried in the query
                    // string.
                    HttpWebRequest request = WebRequest.Create(url + op) as HttpWebRequest;

                    request.Method = "GET";
                    try
                    {
                        HttpWebResponse reader = request.GetResponse() as HttpWebResponse;
                        StreamReader stream = new(reader.GetResponseStream());
                        RispostaDatiRT = stream.ReadToEnd();
                    }
                    catch (Exception ex)
                    {
                        RispostaRT.Risposta = "Errore - " + ex.Message;
                    }


                }
                catch (WebException ex)
                {
                    RispostaRT.Risposta = "Errore - " + comando + " : " + ex.Message;
                }
                catch (Exception ex)
                {
                    RispostaRT.Risposta = "Errore - " + comando + " : " + ex.Message;
                }
                // The first two reply characters are the status. "00" means success, and any other
                // value is described by ImpostaErroreWsHydra.
                if (RispostaDatiRT.Substring(0, 2) != "00") ImpostaErroreWsHydra(RispostaDatiRT.Substring(0, 2), comando.Trim());
                if (!string.IsNullOrEmpty(RispostaRT.Risposta)) return;
            }
        }

        /// <summary>
        /// Sends "?/" and returns "1" when the reply starts with "2C", otherwise "0". A "2C" reply
        /// also leaves a "Paper end" error in Risposta through HydraWSEsegui.
        /// </summary>
        public string CtrCartaHYdraWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("?/");
            HydraWSEsegui(elencocomandi);
            string risposta = "0";
            // Any other status, including another error, returns "0".
            if (RispostaDatiRT.Substring(0, 2) == "2C") risposta = "1";
            return risposta;
        }

        /// <summary>
        /// Shows one notice, then polls every second until the paper check returns "0". For V, AN
        /// and RS it then reads the receipt state and either resets the document or raises the copy
        /// count. The flag is cleared at the end so the list is resent.
        /// </summary>
        private void CambioRotoloHydraS(string funzione)
        {
            bool swcarta = false;
            MessageBox.Show("Attenzione cambiare rotolo carta ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            while (!swcarta)
            {
                string ctrcarta = CtrCartaHYdraWS();
                if (ctrcarta == "0")
                {
                    if (funzione == "V" || funzione == "AN" || funzione == "RS")
                    {
                        ObservableCollection<string> elencocomandi = new();
                        elencocomandi.Add("X/");
                        HydraWSEsegui(elencocomandi);
                        // The first character of the "X/" reply becomes StatoRicevuta. "0", "3",
                        // "5" and "7" reset the document with "+/0/". Anything else raises
                        // RTNumeroCopie to at least 2.
                        StatoRicevuta = RispostaDatiRT.Substring(0, 1);
                        if (StatoRicevuta == "0" || StatoRicevuta == "3" || StatoRicevuta == "5" || StatoRicevuta == "7")
                            ResetDocumentoHydraWS();
                        else if (Libreria.FunzioniNumeriche.ToInt(RegistratoreTelematico.RTNumeroCopie) < 2) RegistratoreTelematico.RTNumeroCopie = 2;
                    }
                    swcarta = true;
                }
                System.Threading.Thread.Sleep(1000);
            }
            swFineCarta = false;
        }

        /// <summary>
        /// Sends "+/0/" as a single command. The result is only in Risposta and RispostaDatiRT.
        /// </summary>
        public void ResetDocumentoHydraWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("+/0/");
            HydraWSEsegui(elencocomandi);

        }
        /// <summary>
        /// Sends "a" and splits the reply on "/". The serial is built from the first two characters
        /// of field 3, then "M", then field 5, then the rest of field 3. Field 5 also selects the
        /// model name, and an unlisted value leaves Modello unchanged.
        /// </summary>
        internal void LeggiMatricolaHydraWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("a");
            HydraWSEsegui(elencocomandi);
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                string[] arrayrisposta = RispostaDatiRT.ToString().Split('/');
                // Example: field 3 "AB123456" and field 5 "XY" give "ABMXY123456".
                RispostaRT.Matricola = arrayrisposta[3][..2] + "M" + arrayrisposta[5] + arrayrisposta[3][2..];
                switch (arrayrisposta[5])
                {
                    case "TN":
                        RispostaRT.Modello = "Hydra";
                        break;
                    case "PD":
                        RispostaRT.Modello = "Helios";
                        break;
                    case "CA":
                        RispostaRT.Modello = "Edoplus";
                        break;
                    case "VR":
                        RispostaRT.Modello = "Aura";
                        break;
                }

            }

        }

        internal void HydraWSRT()
        {
            RispostaRT.Risposta = string.Empty;
            ObservableCollection<string> elencocomandi = new();

            // LeggiMatricolaHydraWS overwrites both values, so a configured serial is replaced
            // when the model is missing.
            if (string.IsNullOrEmpty(RispostaRT.Matricola) || string.IsNullOrEmpty(RispostaRT.Modello)) LeggiMatricolaHydraWS();
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                elencocomandi.Add("v");
                HydraWSEsegui(elencocomandi);
                if (string.IsNullOrEmpty(RispostaRT.Risposta))
                {
                    string[] arrayrisposta = RispostaDatiRT.ToString().Split('/');
                    RispostaRT.Modello = RispostaRT.Modello + " " + arrayrisposta[3].Trim();
                    NrChiusuraHydraWS(false);
                    if (string.IsNullOrEmpty(RispostaRT.Risposta))
                    {
                        elencocomandi = new();
                        // Example: closure 12 gives ",/101/0/0/12/12".
                        string op = @",/101/0/0/" + RispostaRT.NumeroUltimaChiusura.ToString() + "/" + RispostaRT.NumeroUltimaChiusura.ToString();
                        elencocomandi.Add(op);
                        HydraWSEsegui(elencocomandi);
                        if (string.IsNullOrEmpty(RispostaRT.Risposta))
                        {
                            elencocomandi = new();
                            op = "*/1";
                            elencocomandi.Add(op);
                            HydraWSEsegui(elencocomandi);
                            if (string.IsNullOrEmpty(RispostaRT.Risposta))
                            {
                                string[] arrayrispostadata = RispostaDatiRT.ToString().Split('/');
                                string rispdatechiusura = arrayrispostadata[3];
                                // Year digits are at 13 and 14, month at 15 and 16, day at 17 and
                                // 18, and the time at 20 to 25 in pairs. Field 3 must have at
                                // least 26 characters.
                                RispostaRT.DataUltimaChiusura = new DateTime(System.Convert.ToInt32("20" + rispdatechiusura.Substring(13, 2)), System.Convert.ToInt32(rispdatechiusura.Substring(15, 2)), System.Convert.ToInt32(rispdatechiusura.Substring(17, 2)), System.Convert.ToInt32(rispdatechiusura.Substring(20, 2)), System.Convert.ToInt32(rispdatechiusura.Substring(22, 2)), System.Convert.ToInt32(rispdatechiusura.Substring(24, 2)));
                            }

                        }
                    }
                }
            }
        }

        /// <summary>
        /// Field 3 of the "0/2" reply is the closure count. With false it is stored as
        /// NumeroUltimaChiusura. With true, the count plus one is stored as the four-digit
        /// NrChiusura. This class only calls it with false.
        /// </summary>
        private void NrChiusuraHydraWS(bool swscontrinosomma)
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add("0/2");
            HydraWSEsegui(elencocomandi);
            if (string.IsNullOrEmpty(RispostaRT.Risposta))
            {
                string[] arrayrisposta = RispostaDatiRT.ToString().Split('/');
                if (!swscontrinosomma) RispostaRT.NumeroUltimaChiusura = System.Convert.ToInt32(arrayrisposta[3]);
                else RispostaRT.NrChiusura = (System.Convert.ToInt32(arrayrisposta[3]) + 1).ToString("0000");
            }
        }

   
        /// <summary>
        /// Sends ",/105". Fields 4 and 5 of the reply become the closure and receipt numbers,
        /// formatted to four digits. Fields 6 and 7 hold the date and time as numbers.
        /// </summary>
        internal void LeggiScontrinoHydraWS()
        {
            ObservableCollection<string> elencocomandi = new();
            elencocomandi.Add(",/105");
            HydraWSEsegui(elencocomandi);
            if (string.IsNullOrEmpty(RispostaRT.Risposta)) 
            { 
                string[] arrayrisposta = RispostaDatiRT.Split('/');
                // Example: field 5 "34" gives "0034".
                RispostaRT.NrScontrino = System.Convert.ToInt32(arrayrisposta[5]).ToString("0000");
                RispostaRT.NrChiusura = System.Convert.ToInt32(arrayrisposta[4]).ToString("0000");
                // Padding to six digits restores a leading zero. Example: 50324 becomes "050324".
                string giorno = System.Convert.ToInt32(arrayrisposta[6]).ToString("000000");
                string tempo = System.Convert.ToInt32(arrayrisposta[7]).ToString("000000");
                // Day is DDMMYY and time is hhmmss after zero padding; the seconds are dropped. For
                // example, 150324 and 103000 give "2024-03-15T10:30:00".
                RispostaRT.DataScontrino = "20" + giorno.Substring(4, 2) + "-" + giorno.Substring(2, 2) + "-" + giorno.Substring(0, 2) + "T" + tempo.Substring(0, 2) + ":" + tempo.Substring(2, 2) + ":00";
            }
        }

        /// <summary>
        /// Maps the two-character status to English text, and an unknown status gives an empty
        /// description. Codes 96 to AF repeat the texts of 67 to 80. The result is "Errore -
        /// &lt;command&gt; - &lt;text&gt;".
        /// </summary>
        private void ImpostaErroreWsHydra(string nrerrore, string comando)
        {
            string descrizione = string.Empty;
            // The status is compared as text, so "0a" in lower case matches no case and gets an
            // empty description.
            switch (nrerrore)
            {

                case "01":
                    descrizione = "The protocol command expects more fields";
                    break;
                case "02":
                    descrizione = "A protocol command field is longer than expected";
                    break;
                case "03":
                    descrizione = "A protocol command filed is smaller than expected";
                    break;
                case "04":
                    descrizione = "Check the protocol command fields";
                    break;
                case "05":
                    descrizione = "Check the protocol command fields";
                    break;
                case "06":
                    descrizione = "The protocol command is not supported";
                    break;
                case "07":
                    descrizione = "The PLU code doesn’t exist";
                    break;
                case "08":
                    descrizione = "The DPT Code doesn’t exist";
                    break;
                case "09":
                    descrizione = "Wrong VAT code";
                    break;
                case "0A":
                    descrizione = "The Clerk’s index number doesn’t exist";
                    break;
                case "0B":
                    descrizione = "Wrong Clerk’s password";
                    break;
                case "0C":
                    descrizione = "The payment code doesn’t exist";
                    break;
                case "0D":
                    descrizione = "The requested Fiscal record doesn’t exist";
                    break;
                case "0E":
                    descrizione = "The requested Fiscal record type doesn’t exist";
                    break;
                case "0F":
                    descrizione = "Printing type Error";
                    break;
                case "10":
                    descrizione = "The day is open, issue a Z- Report first";
                    break;
                case "11":
                    descrizione = "Disconnect Jumpers first";
                    break;
                case "12":
                    descrizione = "Wrong TIME, not allowed operation";
                    break;
                case "13":
                    descrizione = "CAN NOT PERFORM SALES";
                    break;
                case "14":
                    descrizione = "A transaction is open, close the transaction first";
                    break;
                case "15":
                    descrizione = "Receipt in Payment";
                    break;
                case "16":
                    descrizione = "CASH IN/OUT transaction in progress";
                    break;
                case "17":
                    descrizione = "Wrong VAT rate";
                    break;
                case "18":
                    descrizione = "Price Error";
                    break;
                case "19":
                    descrizione = "The online communication of the ECR is ON";
                    break;
                case "1A":
                    descrizione = "The ECR is busy, try again later";
                    break;
                case "1B":
                    descrizione = "Invalid sales operation";
                    break;
                case "1C":
                    descrizione = "Invalid Discount/Markup type";
                    break;
                case "1D":
                    descrizione = "No more headers can be programmed";
                    break;
                case "1E":
                    descrizione = "A user’s report is open";
                    break;
                case "1F":
                    descrizione = "A user’s report is open";
                    break;
                case "20":
                    descrizione = "The Fiscal Memory has no transactions";
                    break;
                case "21":
                    descrizione = "Discount/Markup index number Error";
                    break;
                case "22":
                    descrizione = "You can’t program any more PLUs";
                    break;
                case "23":
                    descrizione = "Error in BMP Data";
                    break;
                case "24":
                    descrizione = "The BMP index number doesn’t exist";
                    break;
                case "25":
                    descrizione = "The category index number doesn’t exist";
                    break;
                case "26":
                    descrizione = "Printer ID index Error";
                    break;
                case "27":
                    descrizione = "Error printing type";
                    break;
                case "28":
                    descrizione = "Unit ID index Error";
                    break;
                case "29":
                    descrizione = "No more sales can be performed";
                    break;
                case "2A":
                    descrizione = "Keyboard Error-or keyboard disconnected";
                    break;
                case "2B":
                    descrizione = "Battery Error";
                    break;
                case "2C":
                    descrizione = "Paper end";
                    break;
                case "2D":
                    descrizione = "Error with the cutter";
                    break;
                case "2E":
                    descrizione = "The printer is disconnected";
                    break;
                case "2F":
                    descrizione = "Printer overheated";
                    break;
                case "30":
                    descrizione = "The fiscal memory is offline";
                    break;
                case "31":
                    descrizione = "Fatal Error";
                    break;
                case "32":
                    descrizione = "MFJumpers are still ON";
                    break;
                case "33":
                    descrizione = "MFThe printer’s cover is open";
                    break;
                case "34":
                    descrizione = "No more VATs can be programmed";
                    break;
                case "35":
                    descrizione = "No more lines";
                    break;
                case "36":
                    descrizione = "Into Menu";
                    break;
                case "37":
                    descrizione = "No Ticket Discount";
                    break;
                case "38":
                    descrizione = "Not supported";
                    break;
                case "39":
                    descrizione = "Access not allowed for current clerk";
                    break;
                case "3A":
                    descrizione = "Wrong Baud Rate";
                    break;
                case "3B":
                    descrizione = "Inactive PLU";
                    break;
                case "3C":
                    descrizione = "Fiscal Memory is full";
                    break;
                case "3D":
                    descrizione = "Larger Quantity Value than the one allowed";
                    break;
                case "3E":
                    descrizione = "Inactive payment type";
                    break;
                case "3F":
                    descrizione = "Inactive DPT";
                    break;
                case "40":
                    descrizione = "Cannot open Drawer";
                    break;
                case "41":
                    descrizione = "There is not an open receipt";
                    break;
                case "42":
                    descrizione = "Error in SD reports";
                    break;
                case "43":
                    descrizione = "Discount/Markup limit is exceeded";
                    break;
                case "44":
                    descrizione = "Zero Discount/Markup";
                    break;
                case "45":
                    descrizione = "Description is blank";
                    break;
                case "46":
                    descrizione = "Wrong Key code";
                    break;
                case "47":
                    descrizione = "Clientindex Error";
                    break;
                case "48":
                    descrizione = "Wrong Client code";
                    break;
                case "49":
                    descrizione = "Out of limits bonus";
                    break;
                case "4A":
                    descrizione = "Wrong Promotion link index";
                    break;
                case "4B":
                    descrizione = "WORD NOT ALLOWED (TOTALE)";
                    break;
                case "4C":
                    descrizione = "Error in barcode data";
                    break;
                case "4D":
                    descrizione = "Change is not allowed for this Payment type";
                    break;
                case "4E":
                    descrizione = "Must insert the payment amount";
                    break;
                case "4F":
                    descrizione = "Same Header lines";
                    break;
                case "50":
                    descrizione = "In Error Message";
                    break;
                case "51":
                    descrizione = "Not found SD data";
                    break;
                case "52":
                    descrizione = "There is no more data to read from SD";
                    break;
                case "53":
                    descrizione = "Set the limit to read SD data";
                    break;
                case "54":
                    descrizione = "Negative Receipt total";
                    break;
                case "55":
                    descrizione = "Receipt sales amount exceeded";
                    break;
                case "56":
                    descrizione = "Daily sales amount exceeded";
                    break;
                case "57":
                    descrizione = "The SD is full";
                    break;
                case "58":
                    descrizione = "The SD is old";
                    break;
                case "59":
                    descrizione = "Out of SD limit";
                    break;
                case "5A":
                    descrizione = "Fiscal Communication problem";
                    break;
                case "5B":
                    descrizione = "Cannot send email at the moment";
                    break;
                case "5C":
                    descrizione = "Open EJ report";
                    break;
                case "5D":
                    descrizione = "Open fiscal memory report";
                    break;
                case "5E":
                    descrizione = "Open receipt from keyboard";
                    break;
                case "5F":
                    descrizione = "EJ Transfer (Not Used)";
                    break;
                case "60":
                    descrizione = "Cannot transfer payment amount";
                    break;
                case "61":
                    descrizione = "LCD disconnection";
                    break;
                case "62":
                    descrizione = "SD disconnection";
                    break;
                case "63":
                    descrizione = "Battery Error (Not Used)";
                    break;
                case "64":
                    descrizione = "Zero Receipt Total";
                    break;
                case "65":
                    descrizione = "Execute FTP command";
                    break;
                case "66":
                    descrizione = "Credit Payment Type";
                    break;
                case "67":
                    descrizione = "Bonus index number Error";
                    break;
                case "68":
                    descrizione = "No more clients";
                    break;
                case "69":
                    descrizione = "Client in Black List";
                    break;
                case "6A":
                    descrizione = "Must select Client first";
                    break;
                case "6B":
                    descrizione = "Not allowed credit for selected Client";
                    break;
                case "6C":
                    descrizione = "Exceed Client credit limit";
                    break;
                case "6D":
                    descrizione = "Invalid fattura number";
                    break;
                case "6E":
                    descrizione = "Maximum fattura number";
                    break;
                case "6F":
                    descrizione = "In batch client update procedure";
                    break;
                case "70":
                    descrizione = "Maximum daily total";
                    break;
                case "71":
                    descrizione = "Wrong FATTURA text";
                    break;
                case "72":
                    descrizione = "Inactive ETHERNET";
                    break;
                case "73":
                    descrizione = "ECR in transfer mode";
                    break;
                case "74":
                    descrizione = "Cannot open Annullamento";
                    break;
                case "75":
                    descrizione = "Cannot open reso merce";
                    break;
                case "76":
                    descrizione = "ECR deactivated";
                    break;
                case "77":
                    descrizione = "CER expired";
                    break;
                case "78":
                    descrizione = "Inactive Period";
                    break;
                case "79":
                    descrizione = "Wrong code to enable RT functionality";
                    break;
                case "7A":
                    descrizione = "Wrong Serial Number";
                    break;
                case "7B":
                    descrizione = "This receipt has already been Reso Merce/Annullamento";
                    break;
                case "7C":
                    descrizione = "Receipt not found for Reso Merce/Annullamento";
                    break;
                case "7D":
                    descrizione = "Exceed the total of the Receipt (Reso Merce not allowed)";
                    break;
                case "7E":
                    descrizione = "Wrong Total (Reso Merce/Annullamento not allowed)";
                    break;
                case "7F":
                    descrizione = "EJ Index file Error (Reso Merce/Annullamento not allowed)";
                    break;
                case "80":
                    descrizione = "Wrong Receipt date (Reso Merce/Annullamento not allowed)";
                    break;
                // This range repeats, in the same order, the texts listed above from "67" to "80".
                case "96":
                    descrizione = "Bonus index number Error";
                    break;
                case "97":
                    descrizione = "No more clients";
                    break;
                case "98":
                    descrizione = "Client in Black List";
                    break;
                case "99":
                    descrizione = "Must select Client first";
                    break;
                case "9A":
                    descrizione = "Not allowed credit for selected Client";
                    break;
                case "9B":
                    descrizione = "Exceed Client credit limit";
                    break;
                case "9C":
                    descrizione = "Invalid fattura number";
                    break;
                case "9D":
                    descrizione = "Maximum fattura number";
                    break;
                case "9E":
                    descrizione = "In batch client update procedure";
                    break;
                case "9F":
                    descrizione = "Maximum daily total";
                    break;
                case "A0":
                    descrizione = "Wrong FATTURA text";
                    break;
                case "A1":
                    descrizione = "Inactive ETHERNET";
                    break;
                case "A2":
                    descrizione = "ECR in transfer mode";
                    break;
                case "A3":
                    descrizione = "Cannot open Annullamento";
                    break;
                case "A4":
                    descrizione = "Cannot open reso merce";
                    break;
                case "A5":
                    descrizione = "ECR deactivated";
                    break;
                case "A6":
                    descrizione = "CER expired";
                    break;
                case "A7":
                    descrizione = "Inactive Period";
                    break;
                case "A8":
                    descrizione = "Wrong code to enable RT functionality";
                    break;
                case "A9":
                    descrizione = "Wrong Serial Number";
                    break;
                case "AA":
                    descrizione = "This receipt has already been Reso Merce/Annullamento";
                    break;
                case "AB":
                    descrizione = "Receipt not found for Reso Merce/Annullamento";
                    break;
                case "AC":
                    descrizione = "Exceed the total of the Receipt (Reso Merce not allowed)";
                    break;
                case "AD":
                    descrizione = "Wrong Total (Reso Merce/Annullamento not allowed)";
                    break;
                case "AE":
                    descrizione = "EJ Index file Error (Reso Merce/Annullamento not allowed)";
                    break;
                case "AF":
                    descrizione = "Wrong Receipt date (Reso Merce/Annullamento not allowed)";
                    break;
            }
            // The error shows the trimmed command, not the status code.
            RispostaRT.Risposta = "Errore - " + comando + " - " + descrizione ;
        }

        /// <summary>
        /// Downloads the receipt PDF from the device's 1:PDF path into memory and returns it
        /// base64-encoded in DocumentoPDF. Example: date "15032024", name "ABCDEFGHI", closure
        /// "0012" and receipt "0034" give "20240315/ABCDEFGHI_z0012_0034.pdf". Any failure becomes
        /// a "scarico pdf" error.
        /// </summary>
        private void ScaricoPDFHydraWS(ObservableCollection<string> elencocomandi)
        {
            string comando = elencocomandi[0];
            string nomefilepdf = comando.Substring(4, 4) + comando.Substring(2, 2) + comando.Substring(0, 2);
            // The file lives in a folder named for the YYYYMMDD date. Bridator name is nine characters
            // from index 22, then the closure and receipt number.
            nomefilepdf = nomefilepdf + "/" + comando.Substring(22, 9);
            nomefilepdf = nomefilepdf + "_z" + comando.Substring(14, 4);
            nomefilepdf = nomefilepdf + "_" + comando.Substring(18, 4);
            nomefilepdf += ".pdf";


            string nomerepertorio = Path.GetTempPath();
            string pathsalvataggio = nomerepertorio + nomefilepdf;

            // No credentials are set for this download, unlike the PDFEX downloads of the CUSRT
            // and CWSRT branches.
            string pathdescarico = "http://"+ RegistratoreTelematico.RTIndirizzoIP + "/1:PDF/" + nomefilepdf;

            try
            {
                using (var client = new WebClient())
                {
                    byte[] PDFByteArray = client.DownloadData(pathdescarico);
                    RispostaRT.DocumentoPDF = Convert.ToBase64String(PDFByteArray);
                }
            }
            catch (System.ArgumentException ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
            catch (System.Net.WebException ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
            catch (System.NotSupportedException ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
            catch (Exception ex)
            {
                RispostaRT.Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
        }




        #endregion
    }
}
