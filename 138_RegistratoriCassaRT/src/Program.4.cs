using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Net;
using System.Xml;

namespace RegistratoriCassaRT
{
    partial class Program
    {
        #region Comandi WS custom

        public static string CtrCartaCustomWS(string[] parametricollegamento)
        {
            TestataCustomWS();
            ComandiCustomWS += "<printerCommand>" + Environment.NewLine;
            ComandiCustomWS += "   <queryPrinterStatus></queryPrinterStatus>" + Environment.NewLine;
            ComandiCustomWS += "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("fccustom.txt");
            XmlDocument xmldocument = EseguiWSCustom(parametricollegamento, "fccustom.txt", "RT");
            // EseguiWSCustom sets Risposta on any failure and then returns null, so this check
            // must come before the document is used.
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
        public static void LeggiVerificaStornoCustomWS(string[] parametricollegamento, string[] parametri, string funzione)
        {
            TestataCustomWS();
            ComandiCustomWS += parametri[2] + Environment.NewLine;
            // The refund reference values are cut from fixed positions of parametri[3]. The Z
            // number is 4 characters at 26, the document number 4 at 44, the date 6 at 57 and the
            // fiscal serial 11 at 92. The string must be at least 103 characters long or Substring
            // throws.
            string f = "<beginRtDocRefund docRefZ=" + Quote + parametri[3].Substring(26, 4) + Quote;
            f += " docRefNumber=" + Quote + parametri[3].Substring(44, 4) + Quote;
            f += " docDate=" + Quote + parametri[3].Substring(57, 6) + Quote;
            f += " printPreview=" + Quote + "0" + Quote;
            f += " fiscalSerial=" + Quote + parametri[3].Substring(92, 11) + Quote;
            // With checkOnly set to 1 the device only checks that the referenced document can be
            // refunded and prints nothing. The actual refund is sent afterwards by
            // LeggiCMDCustomWS.
            f += " checkOnly=" + Quote + "1" + Quote;
            f += "/>";
            ComandiCustomWS += f + Environment.NewLine;
            // The last element of parametri is written as the closing part of the command block,
            // after the refund check line.
            ComandiCustomWS += parametri[parametri.Length - 1] + Environment.NewLine;
            PiedeCustomWS("scontrinorscustom.txt");
            XmlDocument xmldocument = EseguiWSCustom(parametricollegamento, "scontrinorscustom.txt", "RSC");
            // Unlike the other callers, this one tests the returned document for null rather than
            // Risposta. The two are equivalent because EseguiWSCustom returns null exactly when
            // Risposta is set.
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
            // responseBuf meanings as handled here: "0" means the document was not found, "2"
            // means the operation is not allowed, and "1" means the refund may go ahead. Any other
            // value leaves Risposta empty and sends nothing.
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

        private static void ScaricoPDFCustomWS(string[] parametri, string[] parametricollegamento)
        {
            // parametri[1] is read as a DDMMYYYY date and reordered to YYYYMMDD. For example
            // "25032021" becomes "20210325", and the file name becomes
            // "20210325_Z<z>_N<n>_<Matricola>.pdf".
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
                    // The device serial is used as both the user name and the password, the same
                    // as the Basic header in EseguiWSCustom.
                    client.Credentials = new NetworkCredential(Matricola, Matricola);
                    client.DownloadFile(nomefilert, percorso);
                }
            }
            catch (Exception e)
            {
                Risposta = "Errore - scarico pdf:  - " + e.Message;
            }
        }

        private static void CancellaPDFCustomWS(string[] parametri, string[] parametricollegamento)
        {
            // The name must match the one built in ScaricoPDFCustomWS exactly, or the delete
            // targets a different file on the device.
            string nomefilerpc = parametri[1].Substring(4, 4) + parametri[1].Substring(2, 2) + parametri[1].Substring(0, 2);
            nomefilerpc += "_Z" + parametri[2];
            nomefilerpc += "_N" + parametri[3];
            nomefilerpc += "_" + Matricola;
            nomefilerpc += ".pdf";
            TestataCustomWS();
            ComandiCustomWS += "<printerCommand>" + Environment.NewLine;
            // The path is relative to the device root and uses the same PDFEX folder the download
            // URL reads from.
            ComandiCustomWS += "   <deleteDematerialized file =" + Quote + "PDFEX/" + nomefilerpc + Quote + "/>" + Environment.NewLine;
            ComandiCustomWS += "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("cpdfcustom.txt");
            XmlDocument xmldocument = EseguiWSCustom(parametricollegamento, "cpdfcustom.txt", "RT");
            if (!string.IsNullOrEmpty(Risposta)) return;
            xmldocument.Save("cpdfcustomrisposta.xml");
        }
        private static void TestataCustomWS()
        {
            // This resets ComandiCustomWS, so every command must call it first. Otherwise text
            // from the previous command would be sent again.
            ComandiCustomWS = "<?xml version=" + Quote + "1.0" + Quote + " encoding=" + Quote + "utf-8" + Quote + "?>" + Environment.NewLine;
        }

        private static void PiedeCustomWS(string nomefile)
        {
            // The file is written in the working directory and overwritten on every call.
            // EseguiWSCustom reads the command back from this file.
            StreamWriter swtemp = new StreamWriter(nomefile);
            swtemp.Write(ComandiCustomWS);
            swtemp.Flush();
            swtemp.Close();
            swtemp.Dispose();
            GC.SuppressFinalize(swtemp);
        }
        public static XmlDocument EseguiWSCustom(string[] parametricollegamento, string comandicustom, string funzione)
        {
            // Clearing Risposta here lets callers treat a non-empty Risposta after the call as
            // this command's failure.
            Risposta = string.Empty;
            XmlDocument xmldocument = new XmlDocument();
            xmldocument.Load(comandicustom);
            // The body is encoded as ASCII, so any non-ASCII character in the command is sent as
            // '?'.
            Byte[] bytes = System.Text.Encoding.ASCII.GetBytes(xmldocument.InnerXml);
            // Every command goes as a POST to /xml/printer.htm on the host in
            // parametricollegamento[4].
            HttpWebRequest request = WebRequest.Create("http://" + parametricollegamento[4] + "/xml/printer.htm") as HttpWebRequest;
            request.ProtocolVersion = HttpVersion.Version10;
            request.Method = "POST";
            request.ContentType = "text/plain";
            request.ContentLength = bytes.Length;
            // The Basic credentials are "Matricola:Matricola", so Matricola must be read before
            // any call to this method.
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
                            // success is tested on the status attribute in the same loop. This
                            // relies on the success attribute coming before status, or the status
                            // is never captured.
                            if (xm.Name == "success") success = Convert.ToBoolean(xm.Value);
                            if (xm.Name == "status" && !success) statuserror = xm.Value;
                        }
                    }
                }
                // The status must be an integer, or Convert.ToInt32 throws and the general catch
                // replaces the message with the exception text.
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
            // On failure the command file is saved again under the function name, and the response
            // under "<funzione>customrisposta.xml", so both stay available for diagnosis. The
            // method then returns null.
            if (!string.IsNullOrEmpty(Risposta))
            {
                PiedeCustomWS(funzione.Trim() + "custom.txt");
                xdr.Save(funzione.Trim() + "customrisposta.xml");
                xdr = null;
            }
            return xdr;
        }
        private static void LeggiMatricolaOlivetti(string[] parametricollegamento)
        {
            Risposta = string.Empty;
            string risposta = string.Empty;
            bool controllo = AttesaOlivetti(parametricollegamento, @"Olivetti\MatricolaOlivetti.txt", true);
            if (controllo)
            {
                // Each line of the response file has an 11-character prefix, followed by fields
                // separated by ';', and the value is the fourth field. Line 3 holds the serial,
                // and lines 4 to 6 are joined to form the model.
                Matricola = FileOutOlivetti[3].Substring(11).Split(';')[3].Trim();
                ModelloRT = FileOutOlivetti[4].Substring(11).Split(';')[3].Trim();
                ModelloRT = ModelloRT + " " + FileOutOlivetti[5].Substring(11).Split(';')[3].Trim();
                ModelloRT = ModelloRT + " " + FileOutOlivetti[6].Substring(11).Split(';')[3].Trim();
                SwRt.WriteLine("Matricola : " + Matricola + " - Modello : " + ModelloRT);
            }
            else
            {
                Risposta = "Errore - Collegamento RT";
                SwRt.WriteLine("Errore collegamento RT");
            }
        }
        private static void ImpostaErroreOlivetti(string[] lines, string nomefile)
        {
            string[] righe = System.IO.File.ReadAllLines(nomefile);
            // Line 2 of the response holds the outcome. With "ESITO : KO." the error lines start
            // at line 3, and the loop stops after the first one.
            if (FileOutOlivetti[2] == "ESITO : KO.")
            {
                for (int i = 3; i < lines.Length; i++)
                {
                    // Characters 1 to 3 of an error line give the 1-based index of the failing
                    // command in the sent file. For example "[005..." points to righe[4].
                    int codicecomando = Convert.ToInt32(lines[i].Substring(1, 3));
                    int codiceerrore1 = 0;
                    int codiceerrore2 = 0;
                    int pos = lines[i].IndexOf("=");
                    int pos2 = lines[i].IndexOf(":");
                    // A ':' in the error line marks an extended error. That becomes main code 8,
                    // with the subcode after ':'. Otherwise the code after '=' is used and the
                    // subcode is 0.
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
                    ImpostaErroreOlivetti(righe[codicecomando - 1], codiceerrore1, codiceerrore2);
                    break;
                }
            }
            else
            {
                Risposta = "Errore - " + FileOutOlivetti[2];
            }
        }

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
            // Error 8/3 (wrong sequence) on command 1030 is ignored and clears Risposta. comando
            // must be at least 4 characters long.
            if (comando.Substring(0, 4) == "1030" && errore1 == 8 && errore2 == 3) Risposta = string.Empty;
            else Risposta = "Errore - Comando : " + comando + " - " + errore1 + "/" + errore2 + " - " + errore;
        }
        private static bool AttesaOlivetti(string[] parametricollegamento, string nomefile, bool swattesa)
        {
            // The request is copied into the exchange folder under a name made from the current
            // time, with '/' and ':' replaced because they are not allowed in file names. Two
            // calls within the same second overwrite each other's file.
            string nomefileout = parametricollegamento[4] + "\\Scontrino" + DateTime.Now.ToString().Replace("/", "-").Replace(":", "-") + ".txt";
            File.Copy(nomefile, nomefileout, true);
            // The response is expected at the same path with EE_IN replaced by EE_OUT. The path is
            // uppercased first so the replacement matches regardless of case.
            PercorsoOutOlivetti = nomefileout.ToUpper().Replace("EE_IN", "EE_OUT");
            bool controllo = false;
            DateTime datainiziale = DateTime.Now;
            string errore = "File risposta non trovato dopo 20 secondi di attesa ";
            if (swattesa)
            {
                // This polls for up to 20 seconds with no pause between checks. A read error, such
                // as a file still locked by the writer, is caught and the polling continues.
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
                            // Fewer than 3 lines means there is no outcome line, so the response
                            // cannot be read.
                            if (FileOutOlivetti.Length < 3)
                            {
                                errore = "Errore - File risposta errato";
                                Risposta = "Errore - " + errore;
                                controllo = false;
                            }
                            else if (FileOutOlivetti[2] != "ESITO : OK.")
                            {
                                ImpostaErroreOlivetti(FileOutOlivetti, nomefile);
                                errore = FileOutOlivetti[2];
                                controllo = false;
                            }
                            break;
                        }
                        catch (Exception exc)
                        {
                            errore = exc.Message;
                        }
                    }
                }
            }
            else
            {
                // When swattesa is false the method reports success without waiting for a
                // response.
                controllo = true;
            }
            if (!controllo)
            {
                SwRt.WriteLine(errore);
                // Only the timeout message is written to Risposta here. The other failure paths
                // have already set Risposta themselves.
                if (errore == "File risposta non trovato dopo 20 secondi di attesa ") Risposta = "Errore - " + errore;
            }
            return controllo;
        }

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
                            // cmdIndex matches the position of each command in the block: 0 is
                            // GETINFO_RT (serial), and 1 to 3 are E_GETECRINFO attributes 1, 8 and
                            // 9 (model parts). An existing Matricola is never overwritten.
                            if (cmdIndex == "0" && string.IsNullOrEmpty(Matricola)) Matricola = xtr.Value;
                            if (cmdIndex == "1") ModelloRT = xtr.Value;
                            if (cmdIndex == "2") ModelloRT = ModelloRT + " R. " + xtr.Value;
                            if (cmdIndex == "3") ModelloRT = ModelloRT + " " + xtr.Value;
                        }
                        break;
                }
            }
            // Code 1000 or no code at all counts as success. On error the reader stays open and
            // the files are kept.
            if (!string.IsNullOrEmpty(ActionResultCode) && ActionResultCode != "1000") ImpostaErroreOlivettiWs("Errore - Matricola - ", ActionResultStr, ActionResultCode);
            else
            {
                System.IO.File.Delete("matricolaolivetti.txt");
                // The reader must be closed before the XML file it holds open can be deleted.
                xtr.Close();
                System.IO.File.Delete("matricolaolivetti.xml");
            }
        }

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
                                // The first 4 characters are taken as a number and reduced by one,
                                // then padded back to 4 digits. For example "0042" becomes "0041".
                                // A blank value gives "0000".
                                if (!string.IsNullOrEmpty(xtr.Value) && !string.IsNullOrEmpty(xtr.Value.Trim())) NrChiusura = (Convert.ToInt32(xtr.Value.Substring(0, 4)) - 1).ToString("0000");
                                else NrChiusura = "0000";
                            }
                            // The value is taken as a number of days before today, so for example
                            // "2" gives DataChiusura as now minus 2 days. A non-numeric value
                            // throws.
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
    }
}
