/*
 * Exchanges prices, availability, room types and bookings with two remote channels, as part of the
 * channel manager view model. For one channel it calls pmsSoapClient with a token held in
 * TokenSolTourism. Through that client it sends price runs and re-reads each stored booking to set
 * its sales channel and client. For the other channel it builds XML envelopes with XmlSerializer
 * and writes each request to a timestamped file under PercorsoTelematici. It reloads that file,
 * posts the text through SysDatSendRequest, saves the reply to a second file and parses it.
 * Received bookings are inserted, modified or cancelled through provider by status, and may be
 * confirmed back. Outcomes go to Resoconto or to message boxes depending on swscheduler.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using ChannelManager.Model.Sysdat;
using ChannelManager.Service;
using Controlli;
using Libreria;
using LibreriaWS;
using LibreriaWS.wssoltourism;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Runtime.Serialization.Json;
using System.ServiceModel;
using System.Text;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Input;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM:INotifyPropertyChanged
    {
        #region Helper Method

        /// <summary>
        /// Groups consecutive days with the same price into runs and sends one SetPrezzi call per
        /// run for each room type. Example: four days priced 50, 50, 60, 60. Day 1 opens the run
        /// with valore 50. Day 2 matches, so dataFine moves to day 2. Day 3 differs, so the 50 run
        /// is sent ending on day 2 and a 60 run starts on day 3. Day 4 extends it, and the final
        /// call after the loop sends 60 for days 3 to 4.
        /// </summary>
        private void TrasmettiPrezziSolTourism()
        {
            // The token is fetched only when none is held yet; later calls reuse the stored one.
            if (TokenSolTourism == null)
                ImpostaToken(Parametri.CodiceHotel);

            pmsSoapClient ws = new pmsSoapClient(pmsSoapClient.EndpointConfiguration.pmsSoap);
            Int32 hotel = Convert.ToInt32(Parametri.CodiceHotel);

            // Walks every entry of ListaTipologie; the Selezione flag is not consulted here.
            foreach (Tipologierisorse item in Parametriinvio.ListaTipologie)
            {
                // A null valore means no run is open yet for this room type; it is reset for each
                // type.
                Decimal? valore = null;
                // The first run begins at DataInizio of the send parameters, while the day loop
                // walks the DataInizioAggiornamento to DataFineAggiornamento range.
                DateTime? dataInizio = parametriinvio.DataInizio;
                DateTime? dataFine = Parametriinvio.DataFine;
                // Looks the type up again by Id, which yields the first entry carrying that Id.
                Tipologierisorse tipologia = Parametriinvio.ListaTipologie.FirstOrDefault(x => x.Id == item.Id);

                // Both range ends are included, stepping one calendar day at a time.
                for (var data = Parametriinvio.DataInizioAggiornamento; data <= Parametriinvio.DataFineAggiornamento; data = data.AddDays(1))
                {
                    // The price is matched on room type and exact DateTime equality, so a time
                    // part on either side prevents a match.
                    var prezzo = parametriinvio.ListaPrezzi.FirstOrDefault(x => x.IdTipologieRisorse == tipologia.Id && x.Data == data);
                    // A day with the same value as the open run only moves the run's end forward.
                    if (prezzo.Valore == valore)
                    {
                        dataFine = data;
                    }
                    else
                    {
                        // The first priced day of the type opens the run; dataInizio keeps the
                        // value set before the loop.
                        if (valore == null)
                        {
                            valore = prezzo.Valore;
                        }
                        else
                        {
                            // A changed value closes the open run on the previous day, sends it,
                            // then opens a new run starting on the current day.
                            dataFine = data.AddDays(-1);
                            string str = ws.SetPrezzi(hotel,TokenSolTourism, tipologia.IdChannelManager.Value, valore.Value, dataInizio.Value, dataFine.Value);
                            valore = prezzo.Valore;
                            dataInizio = data;
                        }
                    }

                }
                // The last open run is sent only here, after the loop, so removing this call would
                // drop the tail of every type.
                string result = ws.SetPrezzi(hotel,TokenSolTourism, tipologia.IdChannelManager.Value, valore.Value, dataInizio.Value, dataFine.Value);
            }

            // Shown once, after all room types have been sent.
            MessageBox.Show("Fine invio prezzi");
        }//TrasmettiPrezziSolTourism

        #endregion

        #region Methods

        /// <summary>
        /// Reloads the configuration for the current structure and always refreshes the token
        /// before checking bookings, then writes an end marker to Resoconto.
        /// </summary>
        internal void EseguiControllo()
        {
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            // Must follow the configuration load, because the token request reads CodiceHotel from
            // the freshly loaded Parametri.
            ImpostaToken(Parametri.CodiceHotel);

            Resoconto = string.Empty;
            // The wait cursor stays in place for the whole synchronous check and is set back to
            // the arrow only after it returns.
            Mouse.OverrideCursor = Cursors.Wait;
            ControlloPrenotazioniSolTourism();
            Resoconto += "--> Fine controllo <--";
            Mouse.OverrideCursor = Cursors.Arrow;
        }//EseguiControllo

        /// <summary>
        /// Loads bookings from provider and checks each one against the remote channel, reusing one
        /// SOAP client and one department id for all of them.
        /// </summary>
        private void ControlloPrenotazioniSolTourism()
        {
            // Read once and passed to every per-booking check.
            Int32 idrepartosoggiorno = provider.GetIdRepartoSoggiorno();

            // A single client instance serves every InfoPrenotazione call in the loop.
            pmsSoapClient ws = new pmsSoapClient(pmsSoapClient.EndpointConfiguration.pmsSoap);
            Int32 hotel = Convert.ToInt32(Parametri.CodiceHotel);
            var dataiii = string.Empty;
            var datafff = string.Empty;

            if (!Parametriricezione.DataInizio.IsNullOrZero()) dataiii = Parametriricezione.DataInizio.Value.ToShortDateString();
            if (!Parametriricezione.DataFine.IsNullOrZero()) datafff = Parametriricezione.DataFine.Value.ToShortDateString();
            
            String iddaellab = String.Empty;
            // The argument is a fixed value passed straight to the provider.
            ListaPrenotazioni = provider.CaricaPrenotazioni(20047);
            foreach (Prenotazioni pren in ListaPrenotazioni)
            {
                // IdChannelManager holds the remote booking number that InfoPrenotazione expects.
                Int32 id = Convert.ToInt32(pren.IdChannelManager);
                // iddaellab is passed by reference, so the same string is shared across every
                // booking in the loop.
                ControlloPrenotazioneSolTourism(id,pren,idrepartosoggiorno,ws, ref iddaellab);
            }
        }//ControlloPrenotazioniSolTourism
        /// <summary>
        /// Reads the booking from the channel and, by bridator channel type, sets the booking's sales
        /// channel and client, then saves them together with a document type.
        /// </summary>
        private void ControlloPrenotazioneSolTourism(Int32 id, Prenotazioni prenotazione, Int32 idrepartosoggiorno, pmsSoapClient ws, ref String riga)
        {
            // When PrenotazioneInfo has several rows, only the last one is kept by the loop below.
            // When it has none, row stays null and the booking is left unsaved.
            xsdService ris = ws.InfoPrenotazione(id, TokenSolTourism);
            DataRow row = null;
            foreach (DataRow r in ris.PrenotazioneInfo)
                row = r;

            if (row != null)
            {
                Clifor clifor = null;

                // Booking engine is the default channel; it is replaced by portals below only for
                // a non-zero channel type.
                prenotazione.IdCanale = DatiGeneraliHotel.IdCanaleBookingEngine;
                // An empty IdChannelType leaves the booking-engine channel and no client, so the
                // document type stays "C".
                if (!String.IsNullOrEmpty(row["IdChannelType"].ToString()))
                {
                    Int16 idchannel = Convert.ToInt16(row["IdChannelType"].ToString());
                    // A zero type is remapped to 848 only under that one license value; otherwise
                    // zero keeps the booking-engine channel.
                    if (idchannel == 0 && Libreria.InfoGlobali.LicenzaUso == "848")
                        idchannel = 848;

                    if (idchannel != 0)
                    {
                        //Blocco per distinguere le prenotazioni con carta bancaria virtuale: sono canali che altrimenti non si distinguono
                        if (idchannel == 1)
                        {
                            // The note is lowercased before matching, so "Payment From Guest"
                            // still turns type 1 into 1001. A note with "carta di credito
                            // virtuale" gives 1002 instead, and any other note leaves 1.
                            String note = row["Note"].ToString();
                            if (!String.IsNullOrEmpty(note) && note.ToLower().Contains("payment from guest"))
                            {
                                idchannel = 1001;
                            }
                            else if (!String.IsNullOrEmpty(note) && note.ToLower().Contains("carta di credito virtuale"))
                            { idchannel = 1002; }
                           
                        }
                        // Type 2 becomes 2002 only when the note contains the virtual card phrase,
                        // using the same case-insensitive match as type 1.
                        if (idchannel == 2)
                        {
                            String note = row["Note"].ToString();
                            if (!String.IsNullOrEmpty(note) && note.ToLower().Contains("carta di credito virtuale"))
                            {
                                idchannel = 2002;
                               
                            }
                        }
                        // Every non-zero type, remapped or not, marks the booking as coming from
                        // portals before the client lookup.
                        prenotazione.IdCanale = DatiGeneraliHotel.IdCanalePortali;
                        //confrontare l'idchannel con la lista IdCanaleChannelManager di Clifor l'ho aggiunto
                        clifor = Parametri.ListaClifor.FirstOrDefault(x => x.IdChannelManager == idchannel);
                        // When no client maps to the channel type the booking keeps bridator previous
                        // IdClifor, but the channel is still set to portals.
                        if (clifor != null)
                            prenotazione.IdClifor = clifor.Id;
                    }
                       
                }
                // The document type is "A" only when a client matched and its htlTipoRapporto
                // equals 12975; in every other case it is "C".
                String tipodoc = "C";
                if(clifor != null && clifor.htlTipoRapporto == 12975)
                {
                    tipodoc = "A";
                }


                // Saved whenever a row was read, even when no client matched the channel type.
                provider.AggiornaControllo(prenotazione,tipodoc);
            }
        }//ControlloPrenotazioneSolTourism

        /// <summary>
        /// True selects the bookings interface endpoint used for reading and confirming bookings.
        /// False selects the PMS post endpoint used for room types and availability.
        /// </summary>
        public string getSysDatUrl(Boolean swprenotazioni)
        {
            return swprenotazioni ? "https://test.syshotelonline.it/sol_interface.php" : "https://test.syshotelonline.it/post_pms.php";
        }

        /// <summary>
        /// Esegue una chiamata post all'endpoint di SysDat
        /// </summary>
        public async Task<string> SysDatSendRequest(string xml, Boolean swprenotazioni)
        {
            // The endpoint is chosen once from the flag and used for a single POST.
            String url = getSysDatUrl(swprenotazioni) ;
            string responseBody;
            try
            {
                // The body is sent as UTF-8 text with an application/xml content type.
                HttpContent content = new StringContent(xml, System.Text.Encoding.UTF8, "application/xml");
                HttpClient client = new HttpClient();
                var request = new HttpRequestMessage
                {
                    Method = HttpMethod.Post,
                    Content = content,
                    RequestUri = new Uri(url)
                };
                // Send is synchronous, so the calling thread blocks for the request; only reading
                // the body is awaited.
                var response = client.Send(request);
                // A non-success status throws here and is turned into the "ERR - " text by the
                // catch below, so callers receive a string in every case.
                response.EnsureSuccessStatusCode();
                responseBody = await response.Content.ReadAsStringAsync();
            }
            catch (Exception ex)
            {
                // When there is an inner exception, only bridator message is reported, not the outer
                // one.
                responseBody = "ERR - " + (ex.InnerException?.ToString() != null ? ex.InnerException.Message : ex.Message);
            }

            // Holds either the raw response body or the text starting with "ERR - ".
            return responseBody;
        }

        /// <summary>
        /// Returns a fresh namespace set each call, mapping the soap, xsi and xsd prefixes to the
        /// SOAP envelope and XML Schema namespaces.
        /// </summary>
        private XmlSerializerNamespaces getSysdatns()
        {
            XmlSerializerNamespaces ns = new XmlSerializerNamespaces();
            ns.Add("soap", "http://schemas.xmlsoap.org/soap/envelope/");
            ns.Add("xsi", "http://www.w3.org/2001/XMLSchema-instance");
            ns.Add("xsd", "http://www.w3.org/2001/XMLSchema");
            return ns;
        }
        
        //Aggiunta 23/01/2023 Tipologie
        public void RichiediTipologieSysdat()
        {
            // Requests the channel's room list, then lets the user map each remote room code onto
            // a local room type through a dialog. The configuration is saved once every room has
            // been handled.
            XmlSerializerNamespaces ns = getSysdatns();
            ReadRoomEnvelope envidsp = new ReadRoomEnvelope();
            envidsp.Header = new ReadRoomRequestHeader();
            envidsp.Header.AuthHeader = new AuthHeaderReadRoomRequest();
            envidsp.Header.AuthHeader.Username = parametri.Utente;
            envidsp.Header.AuthHeader.Password = parametri.Password;
            envidsp.Header.From = pmsCodeSysdat;
            envidsp.Body = new ReadRoomRequestBody();
            envidsp.Body.ReadRoomsRQ = new ReadRoomsRQ();
            // The "o" format gives a round-trip ISO 8601 timestamp including the local offset.
            envidsp.Body.ReadRoomsRQ.TimeStamp = DateTime.Now.ToString("o");
            envidsp.Body.ReadRoomsRQ.Version = "2.20";
            envidsp.Body.ReadRoomsRQ.Inventories = new UpdateAvailRatesInventories();
            envidsp.Body.ReadRoomsRQ.Inventories.HotelCode = parametri.CodiceHotel;

            // File names carry a timestamp to the second, so request and response files of one
            // exchange can be paired by time.
            var nomefile = PercorsoTelematici + "\\ReadRoomsRQSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";

            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                XmlSerializer testdispo = new XmlSerializer(envidsp.GetType());
                
                testdispo.Serialize(wr, envidsp);
                wr.Flush();
                wr.Close();
            }
            XmlDocument xmlDocument = new XmlDocument();
            // Reloading the written file means the posted text is exactly what was serialized to
            // disk.
            xmlDocument.Load(nomefile);

            // Runs the async send on a pool thread and waits on Result, so this method only
            // continues once the response string is available.
            var test = Task.Run(async () => await SysDatSendRequest(xmlDocument.InnerXml, false)).Result;

            nomefile = PercorsoTelematici + "\\ReadRoomsRSSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";

            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                wr.Write(test);
                wr.Flush();
                wr.Close();
            }
            XmlSerializer serializer = new XmlSerializer(typeof(ReadRoomResponseEnvelope));
            // The response string is parsed back from its UTF-8 bytes into the envelope type.
            ReadRoomResponseEnvelope data = serializer.Deserialize(new MemoryStream(Encoding.UTF8.GetBytes(test))) as ReadRoomResponseEnvelope;
            if (data == null)
            {
                System.Windows.Forms.MessageBox.Show("Errore nello scarico delle tipologie");

                return;
            }

            // Walks Body, then ReadRoomsRS, then Rooms to reach the room list; only a null room
            // list skips the mapping loop.
            var rooms = data.Body.ReadRoomsRS.Rooms.Room;

            if (rooms != null)
            {
                // For each room, the code and description are preset on the view model before the
                // dialog opens. The dialog is expected to set IdTipologiaScelta to the chosen
                // local type.
                foreach (var item in rooms)
                {
                    var codice = item.Code;
                    DescrizioneTipologia = codice;
                    WPFChannelManagerTipologie codtipologie;
                    IdTipologiaScelta = null;
                    CodiceTipologia = codice;
                    CodTipoChannel = codice;
                    DescrizioneTipologia = item.Description;
                    codtipologie =
                        new WPFChannelManagerTipologie(this);
                    // A true result applies the mapping, false aborts the remaining rooms without
                    // calling AggiornaConfigurazione, and null moves on to the next room.
                    bool? esito = codtipologie.ShowDialog();
                    if (esito == true)
                    {                           
                        // If the chosen type has no IdChannelManager yet, or it equals
                        // IdTipologia, the remote code replaces CodiceChannelManager. Otherwise
                        // the code is added to the extra slots only when none of the four already
                        // holds it.
                        var tip = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                        if (tip != null)
                        {
                            //Modifica fatta il 26/01/2023 aggiunto IdCahnnelManager = null
                            if (tip.IdChannelManager.IsNullOrZero() || tip.IdChannelManager == IdTipologia)
                                tip.CodiceChannelManager = CodTipoChannel;
                            else
                            {
                                //Verifico se non è già presente 
                                if (tip.CodiceChannelManager1 != CodTipoChannel &&
                                    tip.CodiceChannelManager2 != CodTipoChannel &&
                                    tip.CodiceChannelManager3 != CodTipoChannel &&
                                    tip.CodiceChannelManager4 != CodTipoChannel)
                                {
                                    // Slots are filled in order 1 to 4; for example, with slot 1
                                    // taken and slot 2 empty, the code lands in slot 2. When all
                                    // four are full, the code is not stored.
                                    if (tip.CodiceChannelManager1.IsNullOrZero())
                                        tip.CodiceChannelManager1 = CodTipoChannel;
                                    else if (tip.CodiceChannelManager2.IsNullOrZero())
                                        tip.CodiceChannelManager2 = CodTipoChannel;
                                    else if (tip.CodiceChannelManager3.IsNullOrZero())
                                        tip.CodiceChannelManager3 = CodTipoChannel;
                                    else if (tip.CodiceChannelManager4.IsNullOrZero())
                                        tip.CodiceChannelManager4 = CodTipoChannel;
                                }
                            }
                        }
                    }
                    else if (esito == false)
                    {
                        return;
                    }
                }
                // Persists all mappings gathered in the loop at once, and only when every dialog
                // was confirmed or skipped.
                AggiornaConfigurazione();
            }
        }

        //aggiunta 20/01/2023 caricamento prenotazioni
        public void CaricaManualeSysdat(String nomefile)
        {           
            // Imports bookings from a local XML file in the same response format as a remote read.
            // Confirmation is enabled, so each handled booking may also be confirmed remotely.
            using (System.IO.StreamReader wr = new System.IO.StreamReader(nomefile))
            {
                var test = wr.ReadToEnd();
                XmlSerializer serializer = new XmlSerializer(typeof(BookingResponse));
                using (StringReader sw = new StringReader(test))
                {
                    BookingResponse data = serializer.Deserialize(sw) as BookingResponse;
                    // A file that does not yield a BookingResponse leaves everything unchanged.
                    if (data != null)
                    {
                        ReadSysdatReservations(data.Website, true);
                    }
                }

            }
        }

        /// <summary>
        /// Dispatches each received booking by status: "I" inserts, "M" modifies, "C" cancels, and
        /// any other status is not handled.
        /// </summary>
        void ReadSysdatReservations(List<Website> reservations, bool swsendoconfirm)
        {
            int? idp = null;
            foreach (Website website in reservations)
            {
                BookingWebSite item = website.Booking;
                if (item.Status == "I")
                {
                    // The provider's result text is appended to the report; swnuoveoperazioni is
                    // passed by reference so the provider can flag that new operations were
                    // recorded.
                    Resoconto += provider.SalvaPrenotazioneSysdat(item, StrutturaCorrente.Id, out idp,ref swnuoveoperazioni) + Environment.NewLine;
                }
                else if (item.Status == "M")
                {
                    // The report line is written only when the provider reports the modification
                    // as done.
                    if (provider.ModificaPrenotazioneSysdat(item, strutturacorrente.Id, out idp, ref swnuoveoperazioni))
                        resoconto += "Modificata prenotazione VOUCHER " + item.Number + Environment.NewLine;
                }
                else if (item.Status == "C")
                    resoconto += provider.CancellaPrenotazioneSysdat(item, out idp);
                // A confirmation is sent only when the provider returned a booking id and
                // confirmation was requested.
                if (idp != null && swsendoconfirm)
                    sendConfirmationSysdat(item.Number);
            }
        }

        /// <summary>
        /// Confirms one booking number to the channel with the BookConf function and reports any
        /// error description that is not "OK".
        /// </summary>
        void sendConfirmationSysdat(string confNumberCrm)
        {
            SysdatReadBookings request = new SysdatReadBookings();
            request.UserName = parametri.Utente;
            request.Password = parametri.Password;
            request.PmsCode = pmsCodeSysdat;
            request.Function = "BookConf";
            request.Number = new List<Number>();
            // The single number entry pairs the hotel code with the booking number being
            // confirmed.
            request.Number.Add(new Number() { HotelCode = parametri.CodiceHotel, Value = confNumberCrm });
            var nomefile = PercorsoTelematici + "\\BookConfRQSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                XmlSerializer serializer = new XmlSerializer(request.GetType());
                
                serializer.Serialize(wr, request);
                wr.Flush();
                wr.Close();
            }
            XmlDocument xmlDocument = new XmlDocument();
            xmlDocument.Load(nomefile);

            // Confirmation goes to the bookings interface endpoint and blocks until the response
            // text arrives.
            var test = Task.Run(async () => await SysDatSendRequest(xmlDocument.InnerXml,true)).Result;
            nomefile = PercorsoTelematici + "\\BookConfRSSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                wr.Write(test);
                wr.Flush();
                wr.Close();
            }

            // The response is parsed from the saved file rather than from the string in memory.
            XDocument xdisp = XDocument.Load(nomefile);

            // Every Error element is checked; a missing Description attribute yields null and is
            // ignored, as is "OK".
            var err = XMLHelper.getDescendants(xdisp, "Error");
            foreach (var item in err)
            {
                var code = XMLHelper.GetAttributeValue(item, "Description");
                if (code != null && code != "OK")
                {
                    string err1 = "Errore nell'invio della conferma Code : " + code;
                    // Under the scheduler, messages go to the report instead of a popup.
                    if (!swscheduler)
                        System.Windows.Forms.MessageBox.Show(err1);
                    else
                        Resoconto += err1;
                }
            }

        }


        /// <summary>
        /// Reads bookings from the channel with the BookRead function and hands them to
        /// ReadSysdatReservations with confirmation enabled.
        /// </summary>
        void RicezionePrenotazioniSysdat()
        {
            SysdatReadBookings request = new SysdatReadBookings();
            request.UserName = parametri.Utente;
            request.Password = parametri.Password;
            request.PmsCode = pmsCodeSysdat;
            // A set IdPrenotazione requests only that booking number; otherwise the request
            // carries just the hotel code.
            if (!string.IsNullOrEmpty(parametriricezione.IdPrenotazione))
            {
                request.Number = new List<Number>()
                {
                    new Number() { HotelCode = parametri.CodiceHotel, Value = parametriricezione.IdPrenotazione }
                };
            }
            else
                request.HotelCode = parametri.CodiceHotel;
            request.Function = "BookRead";

            var nomefile = PercorsoTelematici + "\\ReadBooksRQSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                //Modifica del 03/05/2023
                System.IO.StringWriter sw = new System.IO.StringWriter();
                // Serializes to a string first so the namespaces can be stripped before the
                // request file is written.
                XmlSerializer serializerr = new XmlSerializer(request.GetType());
                serializerr.Serialize(sw, request);
                sw.Flush();
                sw.Close();
                var XMLDoc = XDocument.Parse(sw.ToString());
                foreach (var el in XMLDoc.Descendants())
                {
                    // Each element is renamed to its local name and namespace declaration
                    // attributes are dropped. Other attributes are rebuilt with local names, so
                    // the posted XML carries no namespace prefixes.
                    el.Name = el.Name.LocalName;
                    el.ReplaceAttributes(from xattrib in el.Attributes().Where(xa => !xa.IsNamespaceDeclaration)
                                         select new XAttribute(xattrib.Name.LocalName, xattrib.Value));

                }
                wr.Write(XMLDoc.ToString());
                wr.Flush();
                wr.Close();
            }

            XmlDocument xmlDocument = new XmlDocument();
            xmlDocument.Load(nomefile);

            // Sent to the bookings interface endpoint; the call blocks until the response text
            // arrives.
            var test = Task.Run(async () => await SysDatSendRequest(xmlDocument.InnerXml.ToString(),true)).Result;

            nomefile = PercorsoTelematici + "\\ReadBooksRSSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";

            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                wr.Write(test);
                wr.Flush();
                wr.Close();
            }

            XmlSerializer serializer = new XmlSerializer(typeof(BookingResponse));
            // Uses the same BookingResponse type as the file import, so both paths feed identical
            // data to ReadSysdatReservations.
            BookingResponse data = serializer.Deserialize(new MemoryStream(Encoding.UTF8.GetBytes(test))) as BookingResponse;
            if (data == null)
            {
                // The failure is shown as a popup when run interactively, or appended to the
                // report under the scheduler.
                if (!swscheduler)
                    System.Windows.Forms.MessageBox.Show("Errore nello scarico delle prenotazioni");
                else
                    Resoconto += "Errore nello scarico delle prenotazioni" + Environment.NewLine;

                return;
            }

            ReadSysdatReservations(data.Website, true);
        }

        
        /// <summary>
        /// Sends availability counts per room type and date range in one envelope. It returns true
        /// when the response has neither Errors nor Warnings, or when no room type is selected.
        /// </summary>
        bool TrasmettiDisponibilitaSysdat(ObservableCollection<ChannelManager.Model.Disponibilita> listadispon)
        {
            // Under the scheduler the report gets a heading before the availability lines.
            if (swscheduler)
                Resoconto += "Trasmissione disponibilità" + Environment.NewLine;
            var client = EndPoints.CreaIstanzaWSSimpleBooking();
            client.Endpoint.EndpointBehaviors.Add(new MessageInspectorBehavior());
            Boolean swOk = true;
            string esecuzione = string.Empty;

            // With no selected room type nothing is sent and the result counts as success.
            if (System.Linq.Enumerable.Count(Parametriinvio.ListaTipologie.Where(x => x.Selezione)) == 0)
                return true;
            int index = 0;
            UpdateAvailRatesEnvelope availRatesEnveloperichiesta = new UpdateAvailRatesEnvelope();
            availRatesEnveloperichiesta.Header = new UpdateAvailRatesHeader();
            availRatesEnveloperichiesta.Header.From = pmsCodeSysdat;
            availRatesEnveloperichiesta.Header.AuthHeader = new UpdateAvailRatesAuthHeader();
            availRatesEnveloperichiesta.Header.AuthHeader.Username = parametri.Utente;
            availRatesEnveloperichiesta.Header.AuthHeader.Password = parametri.Password;
            availRatesEnveloperichiesta.Body = new UpdateAvailRatesBody();
            availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ = new HotelRateInvNotifRQ();
            availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ.Version = "2.20";
            availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ.TimeStamp = DateTime.Now.ToString("o");
            availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ.Inventories = new UpdateAvailRatesInventories();
            availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ.Inventories.HotelCode = parametri.CodiceHotel;
            availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ.RateAvailStatusMessages = new RateAvailStatusMessages();
            availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ.RateAvailStatusMessages.RateAvailStatusMessage = new List<RateAvailStatusMessage>();
            // Each converted entry carries a start date in Data, an end date in DataFine and a
            // remaining count in Residue.
            using (IEnumerator<ChannelManager.Model.Disponibilita> enumerator = ConvertiListaDisponibilita(listadispon).GetEnumerator())
            {
                while (enumerator.MoveNext())
                {
                    ChannelManager.Model.Disponibilita dispon = enumerator.Current;
                    Tipologierisorse tip = parametri.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse);
                    // Only room types with a CodiceChannelManager become messages. For example,
                    // Residue 3 from the 1st to the 5th is sent as Value "3" with Start and End in
                    // yyyy-MM-dd form.
                    if (tip != null && tip.CodiceChannelManager != null)
                    {
                        RateAvailStatusMessage rateAvailStatusMessage = new RateAvailStatusMessage();
                        rateAvailStatusMessage.AvailUpdateControls = new AvailUpdateControls();
                        rateAvailStatusMessage.AvailUpdateControls.AvailUpdateControl = new AvailUpdateControl();
                        rateAvailStatusMessage.AvailUpdateControls.AvailUpdateControl.RoomTypeCode = tip.CodiceChannelManager;
                        rateAvailStatusMessage.AvailUpdateControls.AvailUpdateControl.Start = dispon.Data.ToString("yyyy-MM-dd");
                        rateAvailStatusMessage.AvailUpdateControls.AvailUpdateControl.End = dispon.DataFine.ToString("yyyy-MM-dd");
                        rateAvailStatusMessage.AvailUpdateControls.AvailStatusMessage = new AvailStatusMessage();
                        rateAvailStatusMessage.AvailUpdateControls.AvailStatusMessage.Value = dispon.Residue.Value.ToString();
                        availRatesEnveloperichiesta.Body.HotelRateInvNotifRQ.RateAvailStatusMessages.RateAvailStatusMessage.Add(rateAvailStatusMessage);
                        Resoconto = Resoconto + "Inviato " + dispon.Residue.ToString() + "per la tipologia " + tip.Descrizione + " dal " + dispon.Data.ToString("dd/MM/yyyy") + " al " + dispon.DataFine.ToString("dd/MM/yyyy") + System.Environment.NewLine;
                    }
                    else
                    {
                        Resoconto = Resoconto + "Controllare la mappatura della tipologia " + tip.Descrizione;

                    }

                }
            }
            // The request file name uses the same second-precision timestamp pattern as the other
            // exchanges.
            var nomefile = PercorsoTelematici + "\\UpdateAvailRQSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                XmlSerializer testdispo = new XmlSerializer(availRatesEnveloperichiesta.GetType());
                XmlSerializerNamespaces ns = getSysdatns();
                testdispo.Serialize(wr, availRatesEnveloperichiesta);
                wr.Flush();
                wr.Close();
            }
            XmlDocument xmlDocument = new XmlDocument();
            xmlDocument.Load(nomefile);

            // Availability goes to the PMS post endpoint and blocks until the response text
            // arrives.
            var test = Task.Run(async () => await SysDatSendRequest(xmlDocument.InnerXml,false)).Result;
            nomefile = PercorsoTelematici + "\\UpdateAvailRSSD" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            using (System.IO.StreamWriter wr = new System.IO.StreamWriter(nomefile))
            {
                wr.Write(test);
                wr.Flush();
                wr.Close();
            }

            XDocument xdisp = XDocument.Load(nomefile);
            
            // Reads Body, then OTA_HotelRateInvNotifRS; if either is absent, swOk keeps its
            // initial true.
            var errore = XMLHelper.getDescendants(xdisp, "Body").FirstOrDefault();
            if (errore != null)
            {
                var risp = XMLHelper.getDescendants(errore, "OTA_HotelRateInvNotifRS").FirstOrDefault();
                if (risp != null)
                {
                    var success = XMLHelper.getDescendants(risp, "Success").FirstOrDefault();
                    var errors = XMLHelper.getDescendants(risp, "Errors").FirstOrDefault();
                    var warnings = XMLHelper.getDescendants(risp, "Warnings").FirstOrDefault();
                    // Errors take precedence over Warnings, and either one makes the method return
                    // false.
                    if (errors != null)
                    {
                        swOk = false;
                        StringBuilder sb = new StringBuilder();
                        var errori= XMLHelper.getDescendants(errors, "Error");
                        if (errori != null)
                        {
                            foreach (var a in errori)
                            {
                                // Each line joins the Code attribute with the element text.
                                sb.AppendLine("Error code " + XMLHelper.GetAttributeValue(a, "Code") + " : " + a.Value);
                            }
                            if (!swscheduler)
                                System.Windows.Forms.MessageBox.Show(sb.ToString());
                            else
                                Resoconto += sb.ToString();
                
                        }
                    }
                    else if (warnings != null)
                    {
                        // Warnings also count as a failed send, not as success.
                        swOk = false;
                        StringBuilder sb = new StringBuilder();
                        var errori = XMLHelper.getDescendants(warnings, "Warning");
                        if (errori != null)
                        {
                            foreach (var a in errori)
                            {
                                sb.AppendLine("Warning code " + XMLHelper.GetAttributeValue(a, "Code") + " : " + a.Value);
                            }
                            if (!swscheduler)
                                System.Windows.Forms.MessageBox.Show(sb.ToString());
                            else
                                Resoconto += sb.ToString();
                
                        }

                    }
                    else
                    {
                        // Neither Errors nor Warnings present means the update was accepted.
                        swOk = true;
                    }
                } 

            }

            return swOk;
        }


        #endregion

        /// <summary>
        /// Visible only under one license value; otherwise Hidden, which in WPF still reserves the
        /// element's layout space.
        /// </summary>
        public Visibility swZenvador {
            get {
                return Libreria.InfoGlobali.LicenzaUso == "1062" ? Visibility.Visible : Visibility.Hidden;
            }
        }
    }
}
