using RegistratoriCassaRT.CommandVoid;
using System;
using CustomEngineering.CeFCom;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Collections.ObjectModel;

namespace RegistratoriCassaRT
{
    partial class Program
    {
        /// <summary>
        /// Starts empty and is filled elsewhere. ObservableCollection raises change notifications,
        /// so bound lists update as items are added.
        /// </summary>
        public static ObservableCollection<string> ListaComandiEpson = new ObservableCollection<string>();

        /// <summary>
        /// Declared with an empty initializer, so it holds no commands until code adds them at run
        /// time.
        /// </summary>
        public static ObservableCollection<string> ListaComandiOlivettiWS = new ObservableCollection<string>
        {
        };

        /// <summary>
        /// Builds Program.Risposta from a driver error. A non-empty description is rewritten
        /// through the code table; an empty or null one is resolved from the numeric code alone.
        /// </summary>
        private static void ImpostaErroreDitron(string funzione, int errore, string descrizioneerrore)
        {
            if (!string.IsNullOrEmpty(descrizioneerrore))
            {
                // The code prefix ends at the first colon. If there is no colon, or the text
                // starts with one (posdue <= 0), no lookup happens and the description is passed
                // on as received.
                int posdue = descrizioneerrore.IndexOf(":");
                if (posdue > 0)
                {
                    // Length posdue - 1 drops the character just before the colon as well as the
                    // colon itself, so it expects a separator before the colon. Example: "ERRORE
                    // 0/1 : ..." has bridator colon at index 11, so Substring(0, 10) gives "ERRORE
                    // 0/1".
                    string ErroreDitron = descrizioneerrore.Substring(0, posdue - 1).Trim();

                    // Keys must match exactly, case and spacing included, after Trim. A code with
                    // no case leaves descriptionerrore untouched, keeping the driver's full
                    // original text.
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
                        // The 16/x codes repeat several 4/x messages under a different first
                        // number. Both families must be kept, since the key is the whole string.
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

                // The numeric code and the (possibly rewritten) description both go into the
                // answer, e.g. "Errore - funzione : n. 5 - ERRORE 0/1-DRIVER NON APERTO".
                Program.Risposta = "Errore - " + funzione + " : n. " + errore + " - " + descrizioneerrore;
            }
            else
            {
                // Only reached when there is no description text. Codes 1 to 5 have fixed
                // messages; any other value, zero and negative numbers included, reports just the
                // number.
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
    }
}
