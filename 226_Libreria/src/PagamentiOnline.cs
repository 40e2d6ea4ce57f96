/*
 * Holds the state of one online payment request, such as provider, amount, booking identifier,
 * transaction code and chosen email template, and turns it into a pay-by-link URL, a filled email
 * or a direct provider request. The constructor scans a shared folder for HTML templates that
 * contain payment placeholders and loads extra terms from the database. CodTrans builds a
 * transaction code once per instance, based on POTipo, and keeps it until it is reset. createlink
 * uses that code to build a signed request, and CreateLink, GeneraLink and InviaEmail deliver the
 * result to the clipboard, a template body or an outgoing email. Set POTipo, TipoTransazioneNexi
 * and TipoEmailSelezionato before calling the link and email methods.
 */
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using System.Threading.Tasks;

namespace Libreria
{
    /// <summary>
    /// Most setters raise OnPropertyChanged with the property name, so bound views refresh whenever
    /// a value is assigned.
    /// </summary>
    public class PagamentiOnline : ZENRELORModel
    {
        private decimal importoprenotazione;
        public decimal ImportoPrenotazione
        {
            get => importoprenotazione;
            set
            {
                importoprenotazione = value;
                OnPropertyChanged(nameof(ImportoPrenotazione));
            }
        }
        private bool? flagincremental;
        public bool? flagIncremental
        {
            get => flagincremental;
            set
            {
                flagincremental = value;
                OnPropertyChanged(nameof(PagamentiOnline.flagIncremental));
            }
        }

        private bool? flagdelaycharge;
        public bool? flagDelayCharge
        {
            get => flagdelaycharge;
            set
            {
                flagdelaycharge = value;
                OnPropertyChanged(nameof(PagamentiOnline.flagDelayCharge));
            }
        }

        /// <summary>
        /// The setter stores the value without raising OnPropertyChanged, so views bound to this
        /// property do not refresh when it changes in code.
        /// </summary>
        private bool? flagtokenizzazione;
        public bool? flagTokenizzazione
        {
            get => flagtokenizzazione;
            set
            {
                flagtokenizzazione = value;
            }
        }

        private int? giornirimborsototale;
        public int? GiorniRimborsoTotale
        {
            get => giornirimborsototale;
            set
            {
                giornirimborsototale = value;
                OnPropertyChanged(nameof(GiorniRimborsoTotale));
            }
        }

        private int? giornirimborsoparziale;
        public int? GiorniRimborsoParziale
        {
            get => giornirimborsoparziale;
            set
            {
                giornirimborsoparziale = value;
                OnPropertyChanged(nameof(GiorniRimborsoParziale));
            }
        }

        private int? giorninessunrimborso;
        public int? GiorniNessunRimborso
        {
            get => giorninessunrimborso;
            set
            {
                giorninessunrimborso = value;
                OnPropertyChanged(nameof(GiorniNessunRimborso));
            }
        }
        private int? percentualerimborsoparziale;
        public int? PercentualeRimborsoParziale
        {
            get => percentualerimborsoparziale;
            set
            {
                percentualerimborsoparziale = value;
                OnPropertyChanged(nameof(PercentualeRimborsoParziale));
            }
        }
        private decimal? importonoshow;
        public decimal? ImportoNoShow
        {
            get => importonoshow;
            set
            {
                importonoshow = value;
                OnPropertyChanged(nameof(ImportoNoShow));
            }
        }

        private List<Libreria.GestioneTabelle.Tabelle> tipitransazionenexi;
        public List<Libreria.GestioneTabelle.Tabelle> TipiTransazioneNexi
        {
            get => tipitransazionenexi;
            set
            {
                tipitransazionenexi = value;
                OnPropertyChanged(nameof(TipiTransazioneNexi));
            }
        }
        private Libreria.GestioneTabelle.Tabelle tipotransazionenexi;
        public Libreria.GestioneTabelle.Tabelle TipoTransazioneNexi
        {
            get => tipotransazionenexi;
            set
            {
                tipotransazionenexi = value;
                OnPropertyChanged(nameof(TipoTransazioneNexi));
            }
        }
        private List<string> terminicondizioni;
        public List<string> TerminiCondizioni
        {
            get => terminicondizioni;
            set
            {
                terminicondizioni = value;
                OnPropertyChanged(nameof(TerminiCondizioni));
            }
        }
        private string terminecondizione;
        public string TermineCondizione
        {
            get => terminecondizione;
            set
            {
                terminecondizione = value;
                OnPropertyChanged(nameof(TermineCondizione));
            }
        }

        private string languageid;
        public string LanguageID
        {
            get => languageid;
            set
            {
                languageid = value;
                OnPropertyChanged(nameof(LanguageID));
            }
        }
        private System.Windows.Visibility swvisible;
        public System.Windows.Visibility swVisible
        {
            get => swvisible;
            set
            {
                swvisible = value;
                OnPropertyChanged(nameof(swVisible));
            }
        }

        private HotelPayTransaction hotelpaytransaction;
        public HotelPayTransaction HotelPayTransaction
        {
            get => hotelpaytransaction;
            set
            {
                hotelpaytransaction = value;
                OnPropertyChanged(nameof(HotelPayTransaction));
            }
        }

        private GestPayTransaction gestpaytransaction;
        public GestPayTransaction GestPayTransaction
        {
            get => gestpaytransaction;
            set
            {
                gestpaytransaction = value;
                OnPropertyChanged(nameof(GestPayTransaction));
            }
        }
        private string tipo;
        public string Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }
        private List<Libreria.GestioneTabelle.Tabelle> listatipiemail;
        public List<Libreria.GestioneTabelle.Tabelle> ListaTipiEmail
        {
            get => listatipiemail;
            set
            {
                listatipiemail = value;
                OnPropertyChanged(nameof(ListaTipiEmail));
            }
        }
        private Libreria.GestioneTabelle.Tabelle tipoemailselezionato;
        public Libreria.GestioneTabelle.Tabelle TipoEmailSelezionato
        {
            get => tipoemailselezionato;
            set
            {
                tipoemailselezionato = value;
                OnPropertyChanged(nameof(TipoEmailSelezionato));
            }
        }
        /// <summary>
        /// Set by createlink from a successful pay-by-link response. GeneraLink and InviaEmail then
        /// substitute it for the [#NexiNoHtml#] placeholder.
        /// </summary>
        public string payMailUrl { get; set; }
        private string identificativo;
        public string Identificativo
        {
            get => identificativo;
            set
            {
                identificativo = value;
                OnPropertyChanged(nameof(Identificativo));
            }
        }
        private decimal importo;
        public decimal Importo
        {

            get => importo;
            set
            {
                importo = value;
                OnPropertyChanged(nameof(Importo));
            }
        }
        private string email;
        public string Email {
            get => email;
            set
            {
                email = value;
                OnPropertyChanged(nameof(Email));
            }
        }
        private string codtrans;
        /// <summary>
        /// The getter creates an empty list the first time it is read. getcodtranshotelpay replaces
        /// the backing field with a new list before it adds HotelPay operations.
        /// </summary>
        private List<InfoTransation> infotransactions;
        public List<InfoTransation> InfoTransactions
        {
            get
            {
                if (infotransactions == null)
                    infotransactions = new List<InfoTransation>();
                return infotransactions;
            }
        }
        /// <summary>
        /// Computed on first read and cached in codtrans. Later reads return the same code until
        /// setCodTrans assigns a new one or InviaEmail clears it. If POTipo matches none of the
        /// cases, codtrans stays null and null is returned.
        /// </summary>
        public string CodTrans
        {
            get
            {
                if (string.IsNullOrEmpty(codtrans))
                {
                    int numeroop = 0;
                    switch (POTipo)
                    {
                        case (int)ProviderPagamenti.Nexi:
                        case (int)ProviderPagamenti.NexiAPI:
                            string response = string.Empty;
                            // Each line is split on underscores. When the first two parts equal
                            // Tipo and identificativo, the third part becomes numeroop, so the
                            // last matching line wins. With no matching line numeroop stays 0.
                            foreach (var r in response.Split(new[] { Environment.NewLine }, StringSplitOptions.None))
                            {
                                string[] items = r.Split('_');
                                if (items[0] == Tipo && items[1] == identificativo)
                                    numeroop = int.Parse(items[2]);
                            }
                            // For example, Tipo "PR", identificativo "1234" and numeroop 0 give
                            // "PR_1234_1".
                            codtrans = $"{Tipo}_" + $"{identificativo}_" + (numeroop + 1);
                            break;
                        case (int)ProviderPagamenti.HotelPay:
                            // Reading CodTrans with HotelPay makes blocking web calls inside
                            // getcodtranshotelpay.
                            codtrans = getcodtranshotelpay();
                            // Identificativo is overwritten with the code minus bridator six-character
                            // "GAEHP_" prefix. For example, "GAEHP_1234_4" becomes "1234_4". Any
                            // later HotelPay numbering for this instance then queries with that
                            // value.
                            Identificativo = codtrans.Substring(6);
                            break;
                    }
                }

                return codtrans;
            }
        }

        /// <summary>
        /// Replaces the cached code directly, so the next CodTrans read returns this value without
        /// contacting any provider.
        /// </summary>
        public void setCodTrans(string codice)
        {
            codtrans = codice;
        }

        private string descrizione;
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        private string nota1;
        public string Nota1
        {
            get => nota1;
            set
            {
                nota1 = value;
                OnPropertyChanged(nameof(Nota1));
            }
        }
        private string nota2;
        public string Nota2
        {
            get => nota2;
            set
            {
                nota2 = value;
                OnPropertyChanged(nameof(Nota2));
            }
        }
        private string nota3;
        public string Nota3
        {
            get => nota3;
            set
            {
                nota3 = value;
                OnPropertyChanged(nameof(Nota3));
            }
        }
        public string POId { get; set; }
        public string POAlias { get; set; }
        public string NexiNonce { get; set; }
        public string POChiaveSegreta { get; set; }
        public string PONum_contratto { get; set; }

        private List<Libreria.GestioneTabelle.Tabelle> linguenexi;
        public List<Libreria.GestioneTabelle.Tabelle> LingueNexi
        {
            get => linguenexi;
            set
            {
                linguenexi = value;
                OnPropertyChanged(nameof(LingueNexi));
            }
        }
        public int? potipo;
        /// <summary>
        /// The setter also rebuilds TipiTransazioneNexi. The codes differ by provider, and
        /// createlink compares against the short NexiAPI codes "GARANTITA" and "SEMPLICE". Set
        /// POTipo before choosing TipoTransazioneNexi.
        /// </summary>
        public int? POTipo
        {
            get => potipo;
            set
            {
                potipo = value;
                // LingueNexi is filled only in this branch. Other providers leave it as it was.
                if (potipo == (int)ProviderPagamenti.NexiAPI)
                {
                    TipiTransazioneNexi = new List<Libreria.GestioneTabelle.Tabelle>()
                    {
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "GARANTITA", Descrizione = "Penale garantita" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "NONRIMBORSABILE", Descrizione = "Non rimborsabile" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "RIMBORSABILE", Descrizione = "Rimborsabile" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "PREAUTH", Descrizione = "Preautorizzazione" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "SEMPLICE", Descrizione = "Pagamento semplice" }
                    };
                    LingueNexi = new List<Libreria.GestioneTabelle.Tabelle>()
                    {
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "ITA", Descrizione = "Italiano" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "ENG", Descrizione = "Inglese" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "SPA", Descrizione = "Spagnolo" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "FRA", Descrizione = "Francese" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "GER", Descrizione = "Tedesco" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "JPN", Descrizione = "Giapponese" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "CHI", Descrizione = "Cinese" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "ARA", Descrizione = "Arabo" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "RUS", Descrizione = "Russo" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "POR", Descrizione = "Portoghese" }
                    };
                    // LanguageID defaults to "ENG" only when the licence value matches this one.
                    // Otherwise it keeps whatever was set before.
                    if (InfoGlobali.LicenzaUso == "949")
                        LanguageID = "ENG";
                }
                else
                {
                    // These longer codes match neither "GARANTITA" nor "SEMPLICE", so those
                    // createlink branches never apply to them.
                    TipiTransazioneNexi = new List<Libreria.GestioneTabelle.Tabelle>()
                    {
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "PrenotazioneGarantita", Descrizione = "Penale garantita" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "PrenotazioneNonRimborsabile", Descrizione = "Non rimborsabile" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "PrenotazioneRimborsabile", Descrizione = "Rimborsabile" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "Preautorizzazione", Descrizione = "Preautorizzazione" },
                        new Libreria.GestioneTabelle.Tabelle() { Codice = "PagamentoSemplice", Descrizione = "Pagamento semplice" }
                    };
                }
            }
        }

        /// <summary>
        /// Returns null on any service error or "ko" outcome. Returns an opening anchor tag on
        /// success. For providers other than NexiAPI it returns an empty string, because only that
        /// case builds a request.
        /// </summary>
        private string createlink()
        {
            string response;
            string link = string.Empty;
            // Reading CodTrans here may generate and cache a new code, even for providers this
            // method does not handle.
            string codtr = CodTrans;
            switch (POTipo)
            {
                case (int)ProviderPagamenti.NexiAPI:
                    // TipoTransazioneNexi must be set before this point. A null selection throws
                    // NullReferenceException here.
                    if (TipoTransazioneNexi.Codice == "GARANTITA")
                        Importo = 0.00M;
                    // A simple payment does not use the cached code. It gets a fresh code:
                    // "GAENEXI_" followed by the local time to the minute in
                    // day-month-year-hour-minute order.
                    if (TipoTransazioneNexi.Codice == "SEMPLICE")
                        codtr = "GAENEXI_" + DateTime.Now.ToString("ddMMyyyyHHmm");
                    // The amount is sent in cents, rounded to a whole number. For example, 12.34
                    // becomes "1234" and zero becomes "000". The guaranteed type always reaches
                    // this line with zero.
                    string sImporto = Importo != 0 ? Math.Round(Importo * 100, 0).ToString() : "000";
                    string sImportoNoShow = null;

                    // Get the current Unix timestamp
                    string timestamp = (Math.Round(DateTime.UtcNow.Subtract(new DateTime(1970, 1, 1)).TotalMilliseconds)).ToString();

                    // Concatenate all the parameters and the stored secret key with pay-by-link
                    string strSecure1 = $"apiKey={POAlias}" + $"codiceTransazione={codtr}" + $"importo={sImporto}" + $"timeStamp={timestamp}" + POChiaveSegreta;

                    // Calculate the MAC of the previously created string
                    string mac = CalculateMac(strSecure1);

                    // The no-show amount joins this string only when ImportoNoShow has a value,
                    // also in cents. For example, 50.00 adds "importoNoShow=5000".
                    string strSecure2 = $"codTrans={codtr}" + $"dl_nonce={NexiNonce}";
                    if (ImportoNoShow.HasValue)
                    {
                        sImportoNoShow = Math.Round(ImportoNoShow.Value * 100, 0).ToString();
                        strSecure2 += $"importoNoShow={sImportoNoShow}";

                    }
                    strSecure2 += POChiaveSegreta;

                    string mac2 = CalculateMac(strSecure2);
                    // Create the JSON object that will be sent to pay-by-link
                    paybylinkrequest requestparam = new paybylinkrequest
                    {
                        apiKey = POAlias,
                        codiceTransazione = codtr,
                        importo = sImporto,
                        mac = mac,
                        timeStamp = timestamp,
                        timeout = "72",

                    };
                    // Simple payments get no extra parameters, so nonce, language and description
                    // are sent only for the other types.
                    if (TipoTransazioneNexi.Codice != "SEMPLICE")
                    {
                        string idOperazione = codtr.Split('_')[1];
                        requestparam.parametriAggiuntivi = new nexiparams
                        {

                            dl_nonce = NexiNonce,
                            languageId = LanguageID,
                            descrizione = descrizione
                        };
                    }

                    // Serialize the created JSON object
                    var strjson = JsonConvert.SerializeObject(requestparam);

                    // Send the JSON to the pay-by-link service and obtain the JSON response
                    string url = "https://";
                    // In debug mode the request goes to the "int-" host instead of the production
                    // host.
                    if (InfoGlobali.ModalitaDebug)
                        url += "int-";
                    url += "ecommerce.nexi.it/ecomm/api/bo/richiestaPayMail";
                    response = LibreriaWS.Sender.NexiSendRequest(url, strjson);
                    // An error from the sender starts with "ERR - ". That six-character prefix is
                    // stripped before the message is shown.
                    if (response.StartsWith("ERR - "))
                    {
                        System.Windows.MessageBox.Show(response.Substring(6));
                        return null;
                    }
                    var obj = JsonConvert.DeserializeObject<paybylinkresponse>(response);
                    if (response.StartsWith("ERR - "))
                    {
                        System.Windows.MessageBox.Show(response.Substring(6));
                        return null;
                    }
                    // A response that does not deserialize into an object also yields null.
                    if (obj != null)
                    {
                        // A "ko" outcome returns null. Callers treat null as "no link", so
                        // payMailUrl keeps bridator previous value.
                        if (obj.esito.ToLower() == "ko")
                        {
                            System.Windows.MessageBox.Show(obj.errore.messaggio);
                            return null;
                        }
                        payMailUrl = obj.payMailUrl;
                        // Only the opening anchor tag is returned. It replaces the template's
                        // opening tag, and the template keeps bridator own link text and closing tag.
                        link = "<a href=\"" + obj.payMailUrl + "\">";
                    }
                    else
                        return null;
                    return link;
            }
            // Reached only when POTipo is not NexiAPI. The empty link returned here is not treated
            // as a failure by callers, which check only for null.
            return link;
        }

        /// <summary>
        /// Shows a message and stops when createlink returns null. An empty string is still copied.
        /// </summary>
        public void CreateLink()
        {
            string link = createlink();
            if (link == null)
            {
                System.Windows.MessageBox.Show("link non generato");
                return;
            }
            // If writing to the clipboard throws, the link is written to a time-stamped
            // "nexi….txt" file in the temp folder, and that path is passed to
            // Libreria.Varie.ProcessStart.
            try
            {
                System.Windows.Clipboard.SetData(System.Windows.DataFormats.Text, link);
            }
            catch
            {
                #region Scrittura del link in un file temporaneo

                string tempuletta = Path.GetTempPath() + "nexi" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".txt";
                using (StreamWriter sw = new StreamWriter(tempuletta))
                {
                    sw.Write(link);
                    sw.Flush();
                    sw.Close();
                    Libreria.Varie.ProcessStart(tempuletta);
                }
                #endregion
            }

            // The same message is shown whether the clipboard or the temp-file fallback was used.
            System.Windows.MessageBox.Show("Link da allegare alla mail salvato negli appunti");
        }

        /// <summary>
        /// SHA-1 of the UTF-8 bytes, returned as 40 lowercase hex characters. The pay-by-link
        /// signatures and the HotelPay control string both use it.
        /// </summary>
        public string CalculateMac(string s)
        {
            byte[] inputBytes = Encoding.UTF8.GetBytes(s);
            SHA1 sha1 = SHA1.Create();
            byte[] calculatedHash = sha1.ComputeHash(inputBytes);

            // Return the Hex string of the calculated hash
            return HexStringFromBytes(calculatedHash);
        }
        /// <summary>
        /// Two lowercase hex digits per byte, with leading zeros kept. For example, 0x0A becomes
        /// "0a". An empty array gives an empty string.
        /// </summary>
        public static string HexStringFromBytes(byte[] bytes)
        {
            StringBuilder sb = new StringBuilder();
            foreach (byte b in bytes)
            {
                string hex = b.ToString("x2");
                sb.Append(hex);
            }
            return sb.ToString();
        }

        /// <summary>
        /// Construction touches the network share and the database: it can create the Formulario
        /// folder, reads every HTML file there, and queries the parameter table.
        /// </summary>
        public PagamentiOnline()
        {
            ListaTipiEmail = new List<Libreria.GestioneTabelle.Tabelle>();
            int count = 0;
            // UNC path built from the server and shared-folder names, in the form
            // \\server\share\Formulario.
            string pathmail = $"\\\\{InfoGlobali.NomeServer}\\{InfoGlobali.NomeCartellaCondivisa}\\Formulario";
            if (!Directory.Exists(pathmail))
                Directory.CreateDirectory(pathmail);
            DirectoryInfo Dir = new DirectoryInfo(pathmail);
            FileInfo[] lista = Dir.GetFiles("*.html");

            foreach (FileInfo entry in lista)
            {
                using (StreamReader sr = new StreamReader(entry.FullName))
                {
                    string contenuto = sr.ReadToEnd();
                    // Only templates that contain at least one payment placeholder become
                    // selectable email types. Other HTML files are skipped and do not consume an
                    // Id.
                    if (contenuto.Contains("[#LinkNexi#]") || contenuto.Contains("[#NexiNoHtml#]"))
                    {
                        count++;

                        Libreria.GestioneTabelle.Tabelle item = new Libreria.GestioneTabelle.Tabelle();
                        // Ids are 1-based in file order. The code is the file name without bridator
                        // five-character ".html" extension, for example "Conferma.html" becomes
                        // "Conferma".
                        item.Id = count;
                        item.Codice = entry.Name.Substring(0, entry.Name.Length - 5);
                        // Descrizione holds the full template path. SostituisciSegnalibri reads
                        // the body from it, and InviaEmail passes it to SendEmail.
                        item.Descrizione = entry.FullName;
                        ListaTipiEmail.Add(item);
                    }
                }
            }
            TerminiCondizioni = GetTerminiAggiuntivi();
        }

        /// <summary>
        /// Reads the first "PO" row from tabellaparametri and splits its Valori on '|'. The result
        /// always starts with an empty string. For example, "A|B" gives ["", "A", "B"], and no row
        /// gives [""].
        /// </summary>
        internal List<string> GetTerminiAggiuntivi()
        {
            List<string> terminiaggiuntivi = new List<string>();
            using (var db = new DataContext.LibreriaDBContext())
            {
                string termini = db.tabellaparametri.Where(tabparams => tabparams.TipoTabella == "PO").Select(tabparams => tabparams.Valori).FirstOrDefault();
                if (termini == null)
                    terminiaggiuntivi = new List<string>();
                else
                    terminiaggiuntivi = termini.Split('|').ToList();
                terminiaggiuntivi.Insert(0, string.Empty);
                return terminiaggiuntivi;
            }
        }

        /// <summary>
        /// Asks HotelPay for the operations already recorded on this booking and returns the next
        /// free number. For example, existing GAEHP_1234_1 and GAEHP_1234_3 give "GAEHP_1234_4". It
        /// also refills infotransactions with the matching operations.
        /// </summary>
        private string getcodtranshotelpay()
        {
            // The control value is the SHA-1 hex of a query-style string that ends with the secret
            // key. It is sent with the booking and property ids.
            string controllo = CalculateMac("IdPrenotazione=" + Identificativo + "&IdStruttura=" + POId + "&ChiaveDiCrittografia=" + POChiaveSegreta);
            // Task.Run(...).Result blocks the calling thread until the token and then the
            // operations list arrive.
            string token = Task.Run(async () => await LibreriaWS.Sender.HotelPayRequestTokenAsync()).Result;
            string risposta = Task.Run(async () => await LibreriaWS.Sender.HotelPayGetoperazioniAsync(Identificativo, POId, controllo, token)).Result;
            int numeroop = 0;
            List<hotelpaytransactions> transazioni;
            try
            {
                // If deserialization throws, infotransactions keeps its previous contents, because
                // it is replaced only after parsing succeeds.
                transazioni = JsonConvert.DeserializeObject<List<hotelpaytransactions>>(risposta);
                infotransactions = new List<InfoTransation>();
                foreach (var item in transazioni)
                {
                    string[] items = item.idTransazione.Split('_');
                    // Only ids with the "GAEHP" prefix and this booking's identifier count. The
                    // highest third part is kept, so gaps or out-of-order entries do not lower the
                    // result.
                    if (items[0] == "GAEHP" && items[1] == identificativo)
                    {
                        // Parse errors here, or in the amount and date below, stop the loop. The
                        // empty catch then keeps the highest number found so far and the
                        // operations added up to that point.
                        int progressivo = int.Parse(items[2]);
                        if (progressivo > numeroop) numeroop = progressivo;
                        infotransactions.Add(new InfoTransation()
                        {
                            codTrans = item.idTransazione,
                            importo = decimal.Parse(item.importoPagamento),
                            messaggio = item.esitoAutorizzazione,
                            dataOperazione = DateTime.Parse(item.dataOraCreazione),
                            tipoOperazione = item.tipoTransazione
                        });
                    }
                }

            }
            catch { }
            // With no matching operations, or an unreadable response, numeroop goes from 0 to 1,
            // so the first code ends in "_1".
            numeroop++;
            string retstr = "GAEHP_" + identificativo + "_" + numeroop;
            return retstr;

        }

        /// <summary>
        /// Always calls createlink first. With a body, the placeholders are replaced. With a null
        /// body, only payMailUrl is copied to the clipboard.
        /// </summary>
        public void GeneraLink(ref string body)
        {
            string link = createlink();
            if (body != null)
            {
                string controllo;
                controllo = "<A href=\"[#LinkNexi#]\" target=_blank>";
                // Replacement is an exact, case-sensitive match on this tag, including the
                // uppercase A and unquoted target. A template written differently keeps bridator
                // placeholder.
                body = body.Replace(controllo, link);

                controllo = "[#NexiNoHtml#]";
                // String.Replace removes the placeholder when its replacement is null. This
                // applies when createlink failed here, and to payMailUrl when no link was created.
                body = body.Replace(controllo, payMailUrl);
            }
            else
            {

                // This copies payMailUrl as it stands. If createlink failed, it is whatever value
                // was set before.
                System.Windows.Clipboard.SetDataObject(payMailUrl);
                System.Windows.MessageBox.Show("Link salvato negli appunti");

            }
        }

        /// <summary>
        /// Picks the sending account, fills the template, creates the link, sends the email, and
        /// clears the cached transaction code so the next read builds a new one.
        /// </summary>
        public void InviaEmail(List<SegnalibroEmail> segnalibri)
        {
            bool invio = false;
            Email.AccountUtente accountUtente = null;
            var listaaccounts = Libreria.Email.LeggiAccounts();
            string emailtecnico = Libreria.Email.LeggiEmailTecnico();
            // Account choice order: the technician address (matched case-insensitively), then the
            // account flagged as default, then the first account in the list.
            if (!string.IsNullOrEmpty(emailtecnico))
                accountUtente = listaaccounts.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == emailtecnico.ToLower());
            if (accountUtente == null)
                accountUtente = listaaccounts.FirstOrDefault(x => x.Predefinito.HasValue && x.Predefinito.Value);
            if (accountUtente == null)
                accountUtente = listaaccounts.FirstOrDefault();
            if (accountUtente == null)
            {
                System.Windows.MessageBox.Show("Impossibile definire l'account di invio");
                return;
            }
            // Bookmarks are filled before the link is created. NexiNoHtml is skipped there so bridator
            // placeholder survives to receive the URL.
            string body = SostituisciSegnalibri(segnalibri);

            // When link creation fails, the method returns without sending and without clearing
            // codtrans. createlink has already shown any service error.
            string link = createlink();
            if (link == null)
                return;
            string controllo;
            controllo = "<A href=\"[#LinkNexi#]\" target=_blank>";
            body = body.Replace(controllo, link);

            controllo = "[#NexiNoHtml#]";
            body = body.Replace(controllo, payMailUrl);

            // The recipient is the Email field. For the two licence values below, the sending
            // account's own address is appended after a ';' separator.
            StringBuilder dest = new StringBuilder();
            dest.Append(email);
            if (InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "966")
                dest.Append(";" + accountUtente.IndirizzoEmail);

            // The subject comes from the bookmark named "OggettoEmail". First throws if that
            // bookmark is missing. The selected template's path is passed as the last argument.
            invio = Libreria.Email.SendEmail(dest, segnalibri.First(x => x.Descrizione == "OggettoEmail").Valore, body, null, accountUtente.Id, false, false, TipoEmailSelezionato.Descrizione);

            if (invio)
                System.Windows.MessageBox.Show("Email inviata con successo");
            // Cleared whether or not the send succeeded, so each email attempt that reaches this
            // point gets a fresh transaction code next time.
            codtrans = null;
        }

        /// <summary>
        /// TipoEmailSelezionato must be set. Its Descrizione is read as the template file path.
        /// </summary>
        public string SostituisciSegnalibri(List<SegnalibroEmail> segnalibri)
        {
            string body;
            using (var sr = new StreamReader(TipoEmailSelezionato.Descrizione))
            {
                body = sr.ReadToEnd();
                foreach (SegnalibroEmail sb in segnalibri)
                {
                    if (sb.Descrizione == "NexiNoHtml")
                        continue;
                    // Each bookmark replaces every "[#Name#]" occurrence with its value. A null
                    // value removes the placeholder.
                    body = body.Replace("[#" + sb.Descrizione + "#]", sb.Valore);
                }
            }
            return body;

        }

        /// <summary>
        /// Serializes HotelPayTransaction and sends it, blocking until the reply arrives. Returns
        /// true only when the parsed reply's esito is "OK".
        /// </summary>
        public bool InviaHotelPay()
        {
            string json = JsonConvert.SerializeObject(this.HotelPayTransaction);
            var response = Task.Run(async () => await LibreriaWS.Sender.HotelPaySendRequest(json)).Result;
            dynamic obj;
            try
            {
                obj = JsonConvert.DeserializeObject(response);
                // Any exception from parsing, or from reading esito or errori on the dynamic
                // object, jumps to the catch. The catch shows the raw response and a generic
                // error.
                if (obj.esito == "OK")
                {
                    System.Windows.MessageBox.Show("Invio richieta effettuato correttamente");
                    return true;

                }
                else
                {
                    System.Windows.MessageBox.Show(obj.errori);
                    return false;
                }

            }
            catch
            {
                System.Windows.MessageBox.Show(response);
                System.Windows.MessageBox.Show("Errore durante l'invio della richiesta ad HotelPay");
                return false;
            }

        }
        /// <summary>
        /// Serializes GestPayTransaction and sends it with the secret key, blocking until the reply
        /// arrives. Returns true only when the reply's error.code is 0.
        /// </summary>
        public bool InviaGestPay()
        {
            string json = JsonConvert.SerializeObject(this.GestPayTransaction);
            string response = Task.Run(async () => await LibreriaWS.Sender.GestPaySendRequest(json, POChiaveSegreta)).Result;
            // Replies starting with "Errore" are treated as error text from the sender and shown
            // as is, without parsing.
            if (response.StartsWith("Errore"))
            {
                System.Windows.MessageBox.Show(response);
                return false;
            }
            // Unlike InviaHotelPay, nothing here catches exceptions. A reply that is not JSON, or
            // that lacks error.code, throws to the caller.
            dynamic obj = JsonConvert.DeserializeObject(response);
            if (obj == null)
            {
                System.Windows.MessageBox.Show("Errore durante l'invio della transazione");
                return false;
            }

            // A non-zero code shows error.description and returns false.
            if (obj.error.code != 0)
            {

                System.Windows.MessageBox.Show(obj.error.description.ToString());
                return false;

            }
            else
            {
                return true;
            }
        }
    }

}
