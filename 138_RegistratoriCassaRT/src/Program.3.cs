using Custom.CeFCom.Enums;
using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Xml;

namespace RegistratoriCassaRT
{
    internal partial class Program
    {
        static void ChiusuraRT()
        {
            SwRt.WriteLine("Risposta : " + Risposta);
            SwRt.WriteLine("Fine collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));

            SwLogRt.WriteLine("Risposta : " + Risposta);
            SwLogRt.WriteLine("Fine collegamento " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));

            Console.WriteLine(Risposta);
            // Both writers are closed after the last write. Writing again later in the run throws
            // ObjectDisposedException.
            SwRt.Close();
            SwLogRt.Close();
        }

        static void MyExceptionHandler(object sender, UnhandledExceptionEventArgs e)
        {
            // A non-Exception object makes ae null, and the line below then throws inside the
            // handler itself.
            Exception ae = e.ExceptionObject as Exception;
            var st = new StackTrace(ae, true);
            var frames = st.GetFrames();
            string errorLineNumber = string.Empty;
            StackFrame lastStackFrame = null;
            // The innermost frame with a source file wins, which gives the line in this program
            // nearest the throw. Without PDB files no frame qualifies and the line is left out.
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

            // stepcomando records the last step reached, so the log shows where the run stopped.
            if (!string.IsNullOrEmpty(stepcomando))
                Risposta = Risposta + " + " + stepcomando;

            // Writes the message and closes both logs. After this the writers are no longer
            // usable.
            ChiusuraRT();
        }

        private static void ImpostaErrore(string messaggio, Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom)
        {
            // The enum value is cast to bridator number so the same Italian table serves the DLL codes
            // and the two-digit ERR codes from the COM path.
            string ds = ImpostaDescrizioneErroreCustom((int)errorecustom.PrinterError);
            Risposta = messaggio + " - " + errorecustom.PrinterError.ToString() + " - " + ds;
        }

        private static string ImpostaDescrizioneErroreCustom(int nrerrore)
        {
            // An unknown code, and several listed codes, give an empty description. The message
            // then ends in "- ".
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
                case 256:
                    ds = "Servizio ETH disabilitato";
                    break;
                // Codes from 65536 up are errors raised by the DLL itself rather than by the
                // printer.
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

        private static void ImpostaErroreCustom(string messaggio, int errore)
        {
            // The name comes from the COM error enum. For a value outside the enum it is null and
            // the message ends with the bare number.
            string fields = Enum.GetName(typeof(ErrorListEnum), errore);
            Risposta = messaggio + " - " + (errore).ToString() + " - " + fields;
        }

        private static void CollegamentoCustom(String[] parametricollegamento)
        {
            Risposta = string.Empty;
            // This stays at MinValue only on the CUSRT path, where it is never read.
            int ret = Int32.MinValue;
            if (Program.Protocollo == "CUSRT")
            {
                Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom = new Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse(0, 0) ;
                
                // Parameters 4 and 5 of the connection array are the host and port. A non-numeric
                // port makes Convert.ToInt32 throw before any error message is set.
                errorecustom = Custom.CeFdll.CeFdllWrap.CeFWrapper.Instance.OpenEthernetPort(parametricollegamento[4], Convert.ToInt32(parametricollegamento[5]));
                if (errorecustom.PrinterError != Custom.CeFdll.CeFdllWrap.Enums.PrinterError.Success)
                    Program.ImpostaErrore("Errore - APERTURA : ", errorecustom);
                else
                {
                    // The serial number is queried only once per run; a value already in Matricola
                    // is reused. Downloading and deleting PDFs depends on it.
                    if (String.IsNullOrEmpty(Matricola))
                    {
                        SwRt.WriteLine("1511 " + DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss.s"));
                        Program.ComandiCustom("1511");
                        // The serial number is taken from ReadData characters 1 to 11 and only
                        // when the 1511 command set no error. A reply shorter than 12 characters
                        // throws.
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
                // A fresh COM object is built on every connection. The CNCRT protocol uses the
                // Ascol framing and every other non-CUSRT code uses Custom framing.
                CUSRT = new Custom.CeFCom.CeFCom();
                if (Protocollo == "CNCRT")
                    CUSRT.CurrentProtocol = Custom.CeFCom.Enums.ProtocolTypeEnum.Ascol;
                else
                    CUSRT.CurrentProtocol = Custom.CeFCom.Enums.ProtocolTypeEnum.Custom;
                CUSRT.LogLevel = Custom.CeFCom.Enums.LogLevelEnum.NoLog;
                CUSRT.EncodingType = Custom.CeFCom.PrinterCodePages.EncodingTypeEnum.ASCII;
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
            // Runs on every path, including a failed open. In that case ModelloRT keeps any
            // earlier value.
            ImpostaPausaRtCustom();
        }

        private static void ImpostaPausaRtCustom()
        {
            // The internal-copy pause flag is set only for models whose name starts with WINDKEY
            // or X-KUBE F, compared case-insensitively. It is never reset to another value here.
            if (!String.IsNullOrEmpty(ModelloRT) && (ModelloRT.ToUpper().StartsWith("WINDKEY") || ModelloRT.ToUpper().StartsWith("X-KUBE F")))
                swPausaCopiaInterna = "S";
        }

        private static void ChiudiCustom(String[] parametricollegamento)
        {
            Risposta = string.Empty;
            if (Protocollo == "CUSRT")
            {
                Custom.CeFdll.CeFdllWrap.DataReturn.BaseResponse errorecustom = Custom.CeFdll.CeFdllWrap.CeFWrapper.Instance.ClosePort();
                // Besides Success, code 65541 ("Errore nel comando della funzione esportata") is
                // also accepted on close, so that code never sets Risposta here.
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

        private static void ScaricoPDFCustom(String[] parametri, String[] parametricollegamento)
        {
            // parametri[1] must be a date in ddMMyyyy form of at least 8 characters. It is
            // rearranged to yyyyMMdd, so "05032024" becomes "20240305".
            string nomefilerimoto = parametri[1].Substring(4, 4) + parametri[1].Substring(2, 2) + parametri[1].Substring(0, 2);
            // The remote name is yyyyMMdd_Z<closure>_N<receipt>_<serial>.pdf. It must match
            // exactly what the register stores under /PDFEX, or the download fails.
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
                    // The register's web server is given the serial number as both user name and
                    // password. An empty Matricola sends empty credentials.
                    client.Credentials = new System.Net.NetworkCredential(Matricola, Matricola);
                    client.DownloadFile(url, nomefilelocale);
                }
            }
            catch (Exception ex)
            {
                Risposta = "Errore - scarico pdf:  - " + ex.Message;
            }
        }

        private static void CancellaPDFCustom(String[] parametri, String[] parametricollegamento)
        {
            // Builds the same name as the download, so a delete removes the file fetched with the
            // same parameters.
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

        private static void ComandiCustom(String comando)
        {
            // Both globals are cleared first, because callers test an empty Risposta to mean the
            // command worked and then read ReadData. Stale values from an earlier command would
            // otherwise pass as this one's result.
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
                        // For command 4007, code 256 is not an error. ReadData and Risposta are
                        // left empty, so callers see success with no data.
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
                        Custom.CeFdll.CeFdllWrap.DataReturn.ReadPortResponse using4Resp = Custom.CeFdll.CeFdllWrap.CeFWrapper.Instance.ReadPort();
                        if (using4Resp.PrinterError != Custom.CeFdll.CeFdllWrap.Enums.PrinterError.Success)
                        {
                            // This tests the send result, which is known to be Success here, not
                            // the read result. The 4007 exception therefore never applies to read
                            // failures, and the reported error also comes from the send response.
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
                        Program.SwRt.WriteLine("Read - " + comando + " - " + responso);
                        // Error replies carry "ERR" at offset 3 and a two-digit code at offset 6.
                        // Any reply shorter than 8 characters throws here and is caught below as a
                        // "Comandoex" error.
                        if (responso.Substring(3, 3) == "ERR")
                        {
                            // The two-digit code is passed to the same table used for the DLL
                            // errors, so "ERR05" style replies read as "Operazione non possibile".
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
                Program.Risposta = "Errore - Comandoex : " + comando + " - " + ex.Message;
            }
        }

        public static void LeggiRTCustomWS(String[] parametricollegamento)
        {
            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerCommand>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "   <queryPrinterStatus></queryPrinterStatus>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerCommand>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");
            // Each call rewrites scontrinocustom.txt with a new request. Any error in Risposta
            // stops the sequence, so later fields keep their earlier values.
            XmlDocument response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "RT");
            if (!String.IsNullOrEmpty(Program.Risposta))
                return;

            // Only the document's top-level nodes are scanned, so "response" or "infoResp" must be
            // the root element. Otherwise nothing is read and no error is raised.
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
                                // cpuRel from the status query is stored as the model, which
                                // ImpostaPausaRtCustom then tests for the pause flag.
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

        public static void RistampaScontrinoCustomWS(String[] parametricollegamento)
        {
            TestataCustomWS();
            ComandiCustomWS = ComandiCustomWS + "<printerFiscalReceipt>" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "<printDuplicateReceipt />" + Environment.NewLine;
            ComandiCustomWS = ComandiCustomWS + "</printerFiscalReceipt>" + Environment.NewLine;
            PiedeCustomWS("scontrinocustom.txt");

            // The response is not inspected. Any failure shows only through Risposta as
            // EseguiWSCustom sets it.
            XmlDocument response = Program.EseguiWSCustom(parametricollegamento, "scontrinocustom.txt", "Copie");
        }

        public static void LeggiCMDCustomWS(String[] parametricollegamento, String[] parametri, string funzione)
        {
            // The request body must already be in scontrino.txt; this method sends it without
            // building a header or footer.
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
                                // For the V, AN and RS functions, the closure and receipt numbers
                                // are stored as returned, with no padding. All other functions
                                // keep only the raw responseBuf.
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
            // ReadData here is the responseBuf of the getRecTotal call; characters 56 to 59 are
            // parsed as the receipt number and padded to four digits. A buffer shorter than 60
            // characters throws, and non-numeric text throws a FormatException.
            NrScontrino = Convert.ToInt32(ReadData.Substring(56, 4)).ToString("0000");
        }
    }
}
