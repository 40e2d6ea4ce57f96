/*
 * Handles document and guest-data exchange for arrivals: it shows or scans a stored document for
 * the current guest component, and synchronises the day's reservations with PassportScan and
 * FacileCheckin. Both sync paths start from caricaprenotazionidascansionare, which rebuilds the
 * selectable room list. They then show WPFPassportScan and send only the rows still selected. The
 * PassportScan calls share the token field: LoginPassportScan fills it, either from the cached
 * tabellaparametri row when that is under an hour old or from a signed login request.
 * getreservationspassportscan must run after LoginPassportScan because it sends that token as a
 * bearer header.
 */
using Arrivi.DataAccess;
using Arrivi.Model;
using Arrivi.View;
using Controlli.Command;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using System.Windows;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {
        public void PassantiEsterno(string numerocamera)
        {
            // The external flag is set before the module check, so it is recorded even when the
            // method returns early.
            swesterno = true;
            if (!swModuloAttivo)
                return;
            // Precondition: numerocamera must match the Codice of an entry in ListaCamere, because
            // the FirstOrDefault result is dereferenced directly.
            int idstruttura = ListaCamere.FirstOrDefault(x => x.Codice == numerocamera).IdStrutturaRicettiva;
            // The current structure is switched to the one owning the room before GestionePassanti
            // runs, so that call works in that structure's context.
            StrutturaCorrente = ListaStrutture.FirstOrDefault(x => x.Id == idstruttura);
            GestionePassanti(numerocamera);
        }

        internal void MostraDocumento()
        {
            string pdf = provider.GetPrenotazioneDocumento(ComponenteCorrente.Id);
            // A null result from the provider means no document exists, and then no window is
            // opened.
            if (pdf != null)
            {
                WPFArriviDocumento d = new WPFArriviDocumento(pdf);
                // Subscribing here lets an acquisition started from the viewer scan a new document
                // and save it for the same ComponenteCorrente.
                d.OnAcquisisciEvent += new WPFArriviDocumento.AcquisisciEvent(Dialog_OnAcquisisciEvent);
                d.WindowStartupLocation = WindowStartupLocation.CenterOwner;
                d.ShowDialog();
            }
        }

        private void Dialog_OnAcquisisciEvent()
        {
            WpfAcquisizioneImmagini w = new WpfAcquisizioneImmagini();
            // This ShowDialog returns a string rather than a bool. An empty or null result, such
            // as a cancelled scan, saves nothing.
            string pdfb64 = w.ShowDialog();
            if (!string.IsNullOrEmpty(pdfb64))
                SalvaDocumento(pdfb64);
        }

        internal void SalvaDocumento(string  pdf)
        {
            // An Id of zero is treated as not yet stored, so the component goes through
            // AggiornaComponente before the document is saved under ComponenteCorrente.Id.
            if (ComponenteCorrente.Id == 0)
                provider.AggiornaComponente(ComponenteCorrente);
            
            provider.SalvaDocumento(ComponenteCorrente.Id,pdf);
        }

        internal bool EsisteDocumento(int idcomponente)
        {
            // Uses the same provider lookup as MostraDocumento, so a document exists exactly when
            // that lookup returns non-null.
            return provider.GetPrenotazioneDocumento(idcomponente) != null;
        }

        #region [ Metodi passport scan ]

        public DelegateCommand PassportScanCommand { get; private set; }

        public ObservableCollection<ElencoPassportScan> PrenotazioniPassportScan
        {
            get
            {
                return prenotazionipassportscan;
            }
            set
            {
                prenotazionipassportscan = value;
                OnPropertyChanged("PrenotazioniPassportScan");
            }
        }

        public bool AbilitaServiziScansione()
        {
            return swscansione;
        }

        public bool swPassportscan
        {
            get
            {
                // When an InterfacciamentoScansioneDoc is present, its keys take precedence over
                // the hotel's general data. The service counts as configured only if both the
                // private and public keys are non-empty.
                if (InterfacciamentoScansioneDoc != null)
                {
                    return !string.IsNullOrEmpty(InterfacciamentoScansioneDoc.PrivateKeyPassportScan)
                        && !string.IsNullOrEmpty(InterfacciamentoScansioneDoc.PublicKeyPassportScan);
                }
                else
                {
                    return !string.IsNullOrEmpty(DatiGeneraliHotel.PrivateKeyPassportScan)
                        && !string.IsNullOrEmpty(DatiGeneraliHotel.PublicKeyPassportScan);
                }
            }
        }

        /// <summary>
        /// Base address for the PassportScan requests; getreservationspassportscan appends its path
        /// and query to it.
        /// </summary>
        string getEndPoint()
        {
            return "https://api.passportscan.net/v1";
        }

        internal void InviaPassportScan()
        {
            // The list is rebuilt before the dialog opens, so earlier selections are discarded.
            caricaprenotazionidascansionare();
            WPFPassportScan sc = new WPFPassportScan(this);
            sc.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            if ((bool)sc.ShowDialog())
            {
                bool swok = true;
                // Each selected room is reloaded from the provider, has its components created and
                // then reread, so the data sent reflects the stored guests.
                foreach (ElencoPassportScan e in prenotazionipassportscan.Where(x => x.Selezionata))
                {
                    Prenotazionirisorse pr = provider.GetPrenotazioneRisorsa(e.IdPrenotazione, e.IdRisorsa);
                    provider.CreaComponenti(pr.Id);

                    pr.ListaComponenti = provider.GetComponentiPassportScan(pr.Id);
                    // LoginPassportScan reuses a cached token when it can, so repeating it for
                    // each room usually costs no new login.
                    if (LoginPassportScan())
                    {
                        swok = SendDataToPassportScan(e, pr);
                    }
                    // The first failed send shows the room code and stops the loop. The
                    // reservations are pulled back only if every send succeeded.
                    if (!swok)
                    {
                        MessageBox.Show("Errore invio camera " + pr.CodiceRisorsa);
                        break;
                    }
                }
                if (swok)
                {
                    getreservationspassportscan();
                    MessageBox.Show("Fine sincronizzazione con PassportScan");
                }
            }
        }
        /// <summary>
        /// Builds one row for every room of every detail of every reservation in ListaPrenotazioni.
        /// The collection is assigned to the field, so no PropertyChanged is raised for
        /// PrenotazioniPassportScan.
        /// </summary>
        private void caricaprenotazionidascansionare()
        {
            prenotazionipassportscan = new ObservableCollection<ElencoPassportScan>();
            foreach (Prenotazioni p in ListaPrenotazioni)
            {
                foreach (Prenotazionidettaglio d in p.ListaDettaglio)
                {
                    foreach (Prenotazionirisorse r in d.ListaCamere)
                    {
                        ElencoPassportScan el = new ElencoPassportScan();
                        el.IdPrenotazione = p.Id;
                        // Rows start selected only when LicenzaUso equals "990"; otherwise the
                        // user must tick them in the dialog.
                        el.Selezionata = Libreria.InfoGlobali.LicenzaUso == "990" ? true : false;
                        el.IdRisorsa = r.IdRisorsa;
                        el.Descrizione = r.CodiceRisorsa;
                        // Counts both assigned and still-unassigned guests, e.g. 2 assigned plus 1
                        // to assign gives 3.
                        el.TotaleOspiti = r.OspitiAssegnati + r.OspitiDaAssegnare;
                        el.DataArrivo = p.DataInizio;
                        prenotazionipassportscan.Add(el);
                    }
                }
            }
        }

        private void InviaFacileCheckin()
        {
            // The room field is cleared through the property before the dialog opens; the field is
            // read afterwards to see whether a room was entered during the dialog.
            CameraExtemporFacilecheckin = null;
            caricaprenotazionidascansionare();
            WPFPassportScan sc = new WPFPassportScan(this);
            sc.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            if ((bool)sc.ShowDialog())
            {
                if (!string.IsNullOrEmpty(cameraextemporfacilecheckin))
                {
                    // An extra row is added for that room, using the arrivals filter date.
                    var ee = provider.getPrenotazioneExtemporFacileCheckin(cameraextemporfacilecheckin, DataArriviFiltro);
                    prenotazionipassportscan.Add(ee);
                }
                bool swok = true;
                foreach (ElencoPassportScan e in prenotazionipassportscan.Where(x => x.Selezionata))
                {
                    Prenotazionirisorse pr = null;
                    // The reservation is reloaded for its arrival date, and the first room across
                    // all details with the row's IdRisorsa is taken. A room must be found, because
                    // pr is used unchecked below.
                    Prenotazioni p = provider.GetDatiPrenotazione(e.IdPrenotazione, e.DataArrivo);
                    foreach (Prenotazionidettaglio d in p.ListaDettaglio)
                    {
                        if (pr == null)
                        {
                            foreach (Prenotazionirisorse r in d.ListaCamere)
                            {
                                if (r.IdRisorsa == e.IdRisorsa)
                                {
                                    pr = r;
                                    break;
                                }
                            }
                        }
                    }
                    provider.CreaComponenti(pr.Id);

                    pr.ListaComponenti = provider.GetComponentiPassportScan(pr.Id);
                    LibreriaWS.Models.FacileCheckin.requestinsertprenotazioni request
                        = new LibreriaWS.Models.FacileCheckin.requestinsertprenotazioni();
                    request.type = "Set";
                    var reservation = new LibreriaWS.Models.FacileCheckin.insertprenotazioni();
                    // owneridFacileCheckin must have a value in whichever source is chosen,
                    // because .Value is read directly.
                    reservation.owner_id = InterfacciamentoScansioneDoc != null
                        ? InterfacciamentoScansioneDoc.owneridFacileCheckin.Value
                        : DatiGeneraliHotel.owneridFacileCheckin.Value;
                    reservation.reservationID = p.Id;
                    reservation.reservationFullName = p.Descrizione;
                    reservation.accommodationId = pr.CodiceRisorsa;
                    reservation.from = p.DataInizio;
                    reservation.to = p.DataFine;
                    var idfacile = provider.GetIdFacileCheckin(pr.Id);
                    // A room not yet mapped is sent with facileId 0.
                    reservation.facileId = idfacile.HasValue ? idfacile.Value : 0;
                    // Expected guests excludes those who already have a PS record, e.g. 2 assigned
                    // + 1 to assign − 1 with record = 2.
                    reservation.ExpectedPax = pr.OspitiAssegnati + pr.OspitiDaAssegnare - pr.OspitiConSchedaPS;
                    request.data = new List<LibreriaWS.Models.FacileCheckin.insertprenotazioni>() { reservation };
                    // The async send is waited on synchronously, so the calling thread blocks
                    // until the response arrives.
                    string result = Task.Run(async () => await SendDataToFacileCkeckin(request)).Result;
                    // A null response is skipped without changing swok, and the loop continues
                    // with the next room.
                    if (result != null)
                    {
                        List<LibreriaWS.Models.FacileCheckin.responseinsertprenotazioni> js =
                            new List<LibreriaWS.Models.FacileCheckin.responseinsertprenotazioni>();
                        js = Newtonsoft.Json.JsonConvert
                            .DeserializeObject<List<LibreriaWS.Models.FacileCheckin.responseinsertprenotazioni>>(result);
                        foreach (LibreriaWS.Models.FacileCheckin.responseinsertprenotazioni resp in js)
                        {
                            // Each successful response stores the returned facileId against the
                            // room through MappaFacileCheckin. The first failure shows its message
                            // and ends both loops.
                            if (resp.statusCode == 200)
                            {
                                provider.MappaFacileCheckin(pr.Id, resp.data.facileId);
                            }
                            else
                            {
                                swok = false;
                                string messaggioerrore = resp.message;
                                MessageBox.Show(
                                    "Errore invio dati prenotazione " + p.Descrizione +
                                    ", camera" + pr.CodiceRisorsa + " : " + messaggioerrore);
                                break;
                            }
                        }
                    }
                    if (!swok)
                    {
                        break;
                    }
                }
                if (swok)
                    MessageBox.Show("Fine sincronizzazione FacileCheckin");
            }
        }

        public void GetReservationPassportScan()
        {
            // Reservations are fetched only after a successful login, because
            // getreservationspassportscan needs the token.
            if (LoginPassportScan())
            {
                getreservationspassportscan();
                MessageBox.Show("Fine sincronizzazione con PassportScan");
            }
        }

        public void GetReservationFacileCheckin()
        {
            // No login step precedes this sync.
            getreservationsfacilecheckin();
            MessageBox.Show("Fine sincronizzazione");
        }

        private void saveTokenPassportScan(string token, long time)
        {
            using (Libreria.DataContext.LibreriaDBContext dbcontext = new Libreria.DataContext.LibreriaDBContext())
            {
                // The cache is a single row with TipoTabella "PASSPORT". Codice holds the save
                // time in epoch seconds as text, and Valori holds the token; the row is added only
                // when none exists.
                Libreria.Model.tabellaparametri par = dbcontext.tabellaparametri.Where(tabellaparametri => tabellaparametri.TipoTabella == "PASSPORT").FirstOrDefault();
                if (par == null)
                {
                    par = new Libreria.Model.tabellaparametri();
                    dbcontext.Add(par);
                }
                par.Codice = time.ToString();
                par.Valori = token;
                Libreria.GestioneDB.Salvadati(dbcontext);
            }
        }

        private string getTokenPassportScan()
        {
            using (Libreria.DataContext.LibreriaDBContext dbcontext = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.tabellaparametri par = dbcontext.tabellaparametri.Where(tabellaparametri => tabellaparametri.TipoTabella == "PASSPORT").FirstOrDefault();
                if (par == null)
                    return null;
                else
                {
                    // A cached token is reused only if it is under 3600 seconds old. For example,
                    // saved at 1000 and read at 4500 gives 3500, so it is returned; read at 4600
                    // it is not. long.Parse requires Codice to be numeric.
                    if (time() - long.Parse(par.Codice) < 3600)
                        return par.Valori;
                }

            }
            return null;
        }

        private bool LoginPassportScan()
        {
            // The token field is set even on a cache miss, so a null here forces a fresh login.
            token = getTokenPassportScan();
            if (token != null)
                return true;
            // The loop repeats only when the user chooses to retry. It leaves through a return on
            // success, on an empty response or when retry is declined.
            bool swesci = true;
            do
            {
                LibreriaHotel.Model.PassportScan.Login log = new LibreriaHotel.Model.PassportScan.Login();
                log.public_key = InterfacciamentoScansioneDoc != null ? InterfacciamentoScansioneDoc.PublicKeyPassportScan : DatiGeneraliHotel.PublicKeyPassportScan;

                // In debug mode, fixed debug keys replace the configured ones for both the public
                // key and the signature.
                if (Libreria.InfoGlobali.ModalitaDebug)
                    log.public_key = "PASSPORTSCAN_DEBUG_PUBLIC_KEY";


                long tempo = time();
                // The signature input is the current epoch time, then " | ", then the private key.
                // The same time value is sent in log.time, so both sides can rebuild the string.
                string stringa = tempo + " | ";

                string sss = InterfacciamentoScansioneDoc != null ? InterfacciamentoScansioneDoc.PrivateKeyPassportScan : DatiGeneraliHotel.PrivateKeyPassportScan;
                if (Libreria.InfoGlobali.ModalitaDebug)
                    sss = "PASSPORTSCAN_DEBUG_PRIVATE_KEY";

                stringa = stringa + sss;

                System.Security.Cryptography.SHA512 sha512 = new System.Security.Cryptography.SHA512Managed();
                byte[] toenc = Encoding.Default.GetBytes(stringa);
                byte[] hash = sha512.ComputeHash(toenc);

                string hashstring = string.Empty;

                // The SHA-512 digest is turned into text with the uppercase hexadecimal "X"
                // format, one byte at a time.
                for (int i = 0; i < hash.Length; i++)
                { hashstring += hash[i].ToString("X"); }



                log.signature = hashstring;

                log.time = tempo.ToString();

                log.product_key = "PASSPORTSCAN_PRODUCT_KEY";

                string content = PostApi("/service/login", log);

     
                // An empty response is treated as a transport failure and is not retried.
                if (string.IsNullOrEmpty(content))
                {
                    MessageBox.Show("Errore nella richiesta");
                    return false;
                }

                // The response is read dynamically. A true success flag carries the token that
                // later requests send as a bearer header.
                var bho = Newtonsoft.Json.JsonConvert.DeserializeObject<dynamic>(content);

                if ((bool)bho.success)
                {
                    token = bho.token;
                    return true;
                }
                // A rejected login has its raw response written to a timestamped errorelogin JSON
                // file under the shared server folder's Telematici\PassportScan directory before
                // the user is asked to retry.
                string percorso = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\PassportScan\\";
                StreamWriter stream = new StreamWriter(percorso + "errorelogin" + System.DateTime.Now.ToString("ddMMyyyyHHmmss") + ".json");
                stream.Write(content);
                stream.Flush();
                stream.Close();

                MessageBoxResult result = MessageBox.Show("Errore autenticazione PassportScan, vuoi riprovare?", "Errore Login PassportScan", MessageBoxButton.YesNo);
                if (result == MessageBoxResult.No)
                    return false;
                swesci = false;

            } while (!swesci);

            return true;
        }

        /// <summary>
        /// Returns the whole seconds elapsed from 1970-01-01 to DateTime.Now, truncated by the
        /// cast. Both the login signature and the token age check use it.
        /// </summary>
        private long time()
        {
            DateTime epochStart = new System.DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc);
            return (long)(System.DateTime.Now - epochStart).TotalSeconds;
        }

        private void getreservationspassportscan()
        {
            // Asks for every customer's reservations arriving on DataArriviFiltro, formatted as
            // yyyy-MM-dd, authenticated with the current token.
            WebRequest request = WebRequest.Create(getEndPoint() + "/reservations?arrival_date=" + DataArriviFiltro.ToString("yyyy-MM-dd") + "&all_customers=1");
            request.Method = "GET";
            HttpWebResponse response = null;
            request.Headers.Add("Authorization", "Bearer " + token);
            request.ContentType = "application/json";
            try
            {
                response = request.GetResponse() as HttpWebResponse;
            }
            catch (WebException e)
            {
                // An HTTP error is reported by showing the body the server sent with it. The
                // response then stays null and nothing is processed.
                using (Stream stream = e.Response.GetResponseStream())
                using (StreamReader rdr = new StreamReader(stream))
                {
                    MessageBox.Show("Errore : " + rdr.ReadToEnd());
                }
            }
            if (response != null)
            {
                StreamReader reader = new StreamReader(response.GetResponseStream());
                string content = reader.ReadToEnd();
                var bho = Newtonsoft.Json.JsonConvert.DeserializeObject<dynamic>(content);

                // Each returned item is stored through AggiornaDatiPassportScan before any TV
                // interface step.
                foreach (var p in bho.items)
                {
                    provider.AggiornaDatiPassportScan(p);
                    // The check-in is repeated on the TV interface only when one is configured
                    // with an IdURW. It runs for each room linked to the item's
                    // pms_reservation_id.
                    if (interfacciamentotv != null && !string.IsNullOrEmpty(interfacciamentotv.IdURW))
                    {
                        // Exceptions in this step are caught and ignored, so one failing room does
                        // not stop the remaining reservation items from being stored.
                        try
                        {
                            foreach (dynamic r in provider.getcamerebyreservationid(p.pms_reservation_id))
                            {
                                RipetiCheckinURW(r);
                            }

                        }
                        catch (Exception)
                        {

                        }
                    }
                }
            }
        }
        #endregion
    }
}
