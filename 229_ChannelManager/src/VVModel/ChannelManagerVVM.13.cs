/*
 * Builds and sends OTA XML messages for two channel services: a reservation receipt reply,
 * availability updates, rate updates, a room-type query, and a manual load of a saved read
 * response. Every method reads hotel code, user, password and room types from Parametri. Most also
 * read the selected room types, rate plans, dates and prices from Parametriinvio. Messages are
 * built as generated XML types, serialized with XmlSerializer and handed to Sender for
 * transmission. Along the way most methods save a copy of the XML under PercorsoTelematici and
 * append progress lines to the shared Resoconto text.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using Controlli.VVModel;
using GestioneAnagrafica.BusinessLogic;
using GestioneAnagrafica.VVModel;
using LibreriaWS;
using LibreriaWS.WSSiteMinder;
using Main.View;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.ServiceModel;
using System.Windows;
using System.Xml;
using System.Xml.Serialization;
using Anagrafica = Libreria.Anagrafica;
using Conversione = Libreria.Conversione;
using Error = ChannelManager.Model.Error;
using Formato = Libreria.Formato;
using FunzioniModello = GestioneAnagrafica.BusinessLogic.FunzioniModello;
using FunzioniNumeriche = Libreria.FunzioniNumeriche;
using InfoGlobali = Libreria.InfoGlobali;
namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM:INotifyPropertyChanged
    {
        /// <summary>
        /// Replies to a received reservation with a notification response that holds an empty
        /// success element and one reservation entry whose ResID is codiceprenotazione. The value
        /// Sender returns is stored but never checked, so a failed send goes unnoticed here.
        /// </summary>
        void RispostaRicezioneSimpleBooking(string codiceprenotazione)
        {
            ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.OTA_HotelResNotifRS otares = new ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.OTA_HotelResNotifRS();
            otares.Success = new ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.SuccessType();
            otares.HotelReservations = new ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.HotelReservationsType();
            otares.HotelReservations.HotelReservation = new List<ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.HotelReservationType>();
            ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.HotelReservationType hotres = new ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.HotelReservationType();
            hotres.ResGlobalInfo = new ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.ResGlobalInfoType();
            hotres.ResGlobalInfo.HotelReservationIDs = new List<ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.HotelReservationIDsTypeHotelReservationID> { new ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.HotelReservationIDsTypeHotelReservationID() { ResID_Value = codiceprenotazione } };
            otares.HotelReservations.HotelReservation.Add(hotres);
            otares.POS = null;
            // The extension carries two raw elements built on a scratch XmlDocument: fixed
            // provider credentials, then the hotel agent credentials from Parametri. The
            // availability and rate methods below append the same pair in the same order.
            otares.TPA_Extensions = new ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.TPA_Extensions_Type();
            var doc = new XmlDocument();
            var ele = doc.CreateElement("provider");
            ele.SetAttribute("Name", "PROVIDER_USERNAME");
            ele.SetAttribute("Pwd", "PROVIDER_PASSWORD");
            otares.TPA_Extensions.Any.Add(ele);
            ele = doc.CreateElement("XMLHotelAgent");
            ele.SetAttribute("Name", Parametri.Utente);
            ele.SetAttribute("Pwd", Parametri.Password);
            otares.TPA_Extensions.Any.Add(ele);
            // The message is serialized to an in-memory string, and that string is what Sender
            // receives; no copy is written to disk for this reply.
            var ser = new XmlSerializer(typeof(ChannelManager.SimpleBooking.ModelConfermaPrenotazioni.OTA_HotelResNotifRS));
            var sw = new System.IO.StringWriter();
            ser.Serialize(sw, otares);
            var resp = Sender.SimpleBookingSendResponse(sw.ToString());
        }
        /// <summary>
        /// Sends one availability record, a date range for one room type, as a single status
        /// message. Returns true without sending anything when no room type is selected in
        /// Parametriinvio; otherwise it returns the result of Sender.SimpleBookingSendAvail.
        /// </summary>
        bool TrasmettiDisponibilitaSimpleBooking(ChannelManager.Model.Disponibilita dispon)
        {
            if (swscheduler) Resoconto = Resoconto + "Trasmissione disponibilità" + Environment.NewLine;
            var ws = EndPoints.CreaIstanzaWSSimpleBooking();
            ws.Endpoint.EndpointBehaviors.Add(new MessageInspectorBehavior());
            var valore = true;
            // The selection only decides whether anything is sent at all; the room type actually
            // sent always comes from dispon.IdTipologieRisorse, whether or not that type is
            // selected.
            if (Parametriinvio.ListaTipologie.Where(x => x.Selezione).Count() > 0)
            {
                int nummsg = 0;
                var invavail = new ChannelManager.SimpleBooking.ModelDisponibilita.OTA_HotelAvailNotifRQ();
                invavail.Version = 1;
                invavail.POS = null;
                invavail.UniqueID = null;
                invavail.AvailStatusMessages = new ChannelManager.SimpleBooking.ModelDisponibilita.OTA_HotelAvailNotifRQAvailStatusMessages();
                invavail.AvailStatusMessages.HotelCode = Parametri.CodiceHotel;
                invavail.AvailStatusMessages.AvailStatusMessage = new List<ChannelManager.SimpleBooking.ModelDisponibilita.AvailStatusMessageType>();
                ChannelManager.SimpleBooking.ModelDisponibilita.AvailStatusMessageType asmt=new ChannelManager.SimpleBooking.ModelDisponibilita.AvailStatusMessageType();
                asmt.LocatorID = "1";
                // Negative residual counts are clamped, so a residue of -2 is sent as BookingLimit
                // "0". Unlike the other availability method, the clamped value is not written back
                // to dispon.
                int vendi = Libreria.FunzioniNumeriche.ToInt(dispon.Residue);
                if (vendi < 0) vendi = 0;
                asmt.BookingLimit = vendi.ToString();
                // The room type is looked up with FirstOrDefault, so dispon.IdTipologieRisorse
                // must match a configured type; otherwise dereferencing Descrizione throws. The
                // report uses dd/MM/yyyy dates, while the message uses ISO yyyy-MM-dd.
                Resoconto = Resoconto + "Inviato " + asmt.BookingLimit + " per la tipologia " +parametri.ListaTipologie.FirstOrDefault(x=>x.Id==dispon.IdTipologieRisorse).Descrizione + " dal " + dispon.Data.ToString("dd/MM/yyyy") + " al " + dispon.DataFine.ToString("dd/MM/yyyy") + Environment.NewLine;
                asmt.StatusApplicationControl = new ChannelManager.SimpleBooking.ModelDisponibilita.StatusApplicationControlType();
                asmt.StatusApplicationControl.Start = dispon.Data.ToString("yyyy-MM-dd");
                asmt.StatusApplicationControl.End = dispon.DataFine.ToString("yyyy-MM-dd");
                // The channel's room code is the numeric IdChannelManager of the type, turned into
                // a string.
                asmt.StatusApplicationControl.InvTypeCode= parametri.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse).IdChannelManager.ToString();
                asmt.StatusApplicationControl.DestinationSystemCodes = null;
                asmt.HurdleRate = null;
                asmt.LengthsOfStay = null;
                asmt.UniqueID = null;
                asmt.Delta = null;
                asmt.RestrictionStatus = null;
                invavail.AvailStatusMessages.AvailStatusMessage.Add(asmt);
                
                invavail.TPA_Extensions = new ChannelManager.SimpleBooking.ModelDisponibilita.TPA_Extensions_Type();
                var doc = new XmlDocument();
                var ele = doc.CreateElement("provider");
                ele.SetAttribute("Name", "PROVIDER_USERNAME");
                ele.SetAttribute("Pwd", "PROVIDER_PASSWORD");
                invavail.TPA_Extensions.Any.Add(ele);
                ele = doc.CreateElement("XMLHotelAgent");
                ele.SetAttribute("Name", Parametri.Utente);
                ele.SetAttribute("Pwd", Parametri.Password);
                invavail.TPA_Extensions.Any.Add(ele);
                XmlSerializer serializer = new XmlSerializer(invavail.GetType());
                string risposta;
                using (StringWriter writer = new StringWriter())
                {
                    serializer.Serialize(writer, invavail);
                    risposta = writer.ToString();
                }
                // The saved copy's name joins the type code with a timestamp down to milliseconds.
                // The milliseconds keep names apart when several records are sent within the same
                // second by the list overload.
                var percorso = PercorsoTelematici + "\\inviodisponibilita" + parametri.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse).Codice + DateTime.Now.ToString("yyyy-MM-ddTHHmmss.fff") + ".xml";
                using (StreamWriter sw = new StreamWriter(percorso))
                {
                    // The saved copy has the password replaced with asterisks. The empty check
                    // matters because String.Replace throws on an empty search string.
                    sw.Write(String.IsNullOrEmpty(Parametri.Password) ? risposta : risposta.Replace(Parametri.Password, "********"));
                    sw.Flush();
                    sw.Close();
                }
                // The unmasked XML is what goes to the service; only the file copy is masked.
                valore = Sender.SimpleBookingSendAvail(risposta);
            }
            return valore;
        }
        /// <summary>
        /// Expands or groups the collection through ConvertiListaDisponibilita, then sends each
        /// resulting record on its own. The boolean result of each send is discarded.
        /// </summary>
        void TrasmettiDisponibilitaSimpleBooking(ObservableCollection<ChannelManager.Model.Disponibilita> listadispon)
        {
            var listag = ConvertiListaDisponibilita(listadispon);
            foreach (var dispon in listag)
            {
                // This test reads the licence code and the idtipologia field, not dispon. When it
                // is true, the empty branch skips every record in the list.
                if (InfoGlobali.LicenzaUso == "463" && idtipologia == 29) { }
                else
                {
                    TrasmettiDisponibilitaSimpleBooking(dispon);
                }
            }
        }
        /// <summary>
        /// Sends one rate message for each day from DataInizio to DataFine, each selected rate plan
        /// and each configured room type that has prices for that day. LocatorID counts every
        /// candidate, including those dropped for having no prices, so numbering can have gaps. For
        /// example, 2 days, 1 plan and 3 types give up to 6 messages numbered 1 to 6. The loop
        /// reads all of Parametri.ListaTipologie, not only the selected types.
        /// </summary>
        bool TrasmettiPrezziSimpleBooking()
        {
            int nummsg = 0;
            var invavail = new ChannelManager.SimpleBooking.ModelPrezzi.OTA_HotelRateAmountNotifRQ();
            
            invavail.RateAmountMessages = new ChannelManager.SimpleBooking.ModelPrezzi.OTA_HotelRateAmountNotifRQRateAmountMessages();
            invavail.RateAmountMessages.HotelCode = Parametri.CodiceHotel;
            invavail.RateAmountMessages.RateAmountMessage = new List<ChannelManager.SimpleBooking.ModelPrezzi.RateAmountMessageType>();
            for (var giorno = Parametriinvio.DataInizio; giorno <= Parametriinvio.DataFine; giorno = giorno.AddDays(1))
            {
                foreach (var listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
                {
                    foreach (var tipologia in Parametri.ListaTipologie)
                    {
                        var ramt = new ChannelManager.SimpleBooking.ModelPrezzi.RateAmountMessageType();
                        nummsg++;
                        ramt.LocatorID = nummsg.ToString();
                        ramt.StatusApplicationControl = new ChannelManager.SimpleBooking.ModelPrezzi.StatusApplicationControlType();
                        // Start and End are the same day, so every message covers a single date.
                        ramt.StatusApplicationControl.Start = giorno.ToString("yyyy-MM-dd");
                        ramt.StatusApplicationControl.End = giorno.ToString("yyyy-MM-dd");
                        ramt.StatusApplicationControl.InvTypeCode = tipologia.IdChannelManager.ToString();
                        ramt.StatusApplicationControl.RatePlanCode = listino.IdChannelManager.ToString();
                        ramt.Rates = new List<ChannelManager.SimpleBooking.ModelPrezzi.RateAmountMessageTypeRate>();
                        // Only prices for this exact day and room type are used. Each matching
                        // price becomes one rate, keyed by bridator arrangement's channel id.
                        foreach (var item in Parametriinvio.ListaPrezzi.Where(x => x.Data == giorno && x.IdTipologia == tipologia.Id))
                        {
                            var rate = new ChannelManager.SimpleBooking.ModelPrezzi.RateAmountMessageTypeRate();
                            // First throws if a price refers to an arrangement id missing from
                            // Parametri.ListaArrangiamenti.
                            rate.RateTier = Parametri.ListaArrangiamenti.First(x => x.Id == item.IdArrangiamento).IdChannelManager.ToString();
                            rate.MinLOS = "1";

                            rate.BaseByGuestAmts = new List<ChannelManager.SimpleBooking.ModelPrezzi.RateUploadTypeBaseByGuestAmt>();
                            // Amounts are sent as whole cents with DecimalPlaces 2: a value of
                            // 85.5 becomes 8550 and is sent as "8550". The '#' format rounds any
                            // leftover fraction, so 12.345 becomes "1235", and it prints a zero
                            // value as an empty string.
                            rate.BaseByGuestAmts.Add(new ChannelManager.SimpleBooking.ModelPrezzi.RateUploadTypeBaseByGuestAmt { AmountAfterTax = (FunzioniNumeriche.ToDecimal(item.Valore) * 100).ToString("#########").Trim(), DecimalPlaces = "2" });
                            ramt.Rates.Add(rate);
                        }
                        // Messages with no matching prices are dropped, so a day or type without
                        // prices sends nothing rather than an empty rate.
                        if (ramt.Rates.Count > 0)
                            invavail.RateAmountMessages.RateAmountMessage.Add(ramt);
                    }
                }
            }
            // The same pair of credential elements as in the availability message, attached after
            // all rate messages are collected.
            invavail.TPA_Extensions = new ChannelManager.SimpleBooking.ModelPrezzi.TPA_Extensions_Type();
            var doc = new XmlDocument();
            var ele = doc.CreateElement("provider");
            ele.SetAttribute("Name", "PROVIDER_USERNAME");
            ele.SetAttribute("Pwd", "PROVIDER_PASSWORD");
            invavail.TPA_Extensions.Any.Add(ele);
            ele = doc.CreateElement("XMLHotelAgent");
            ele.SetAttribute("Name", Parametri.Utente);
            ele.SetAttribute("Pwd", Parametri.Password);
            invavail.TPA_Extensions.Any.Add(ele);
            var ser = new XmlSerializer(typeof(ChannelManager.SimpleBooking.ModelPrezzi.OTA_HotelRateAmountNotifRQ));
            var percorso = PercorsoTelematici + "\\invioprezzi." + DateTime.Now.ToString("yyyy-MM-ddTHHmmss") + ".xml";
            var sw = new System.IO.StringWriter();
            ser.Serialize(sw, invavail);
            // Returns Sender's result for the whole batch; this method writes no file copy itself.
            return Sender.SimpleBookingSendRate(sw.ToString());
        }
        /// <summary>
        /// Queries the service for room-level availability for the configured hotel, saves a copy
        /// of the request without its security header, sends it, and shows the first item of the
        /// reply in a message box. It throws if the reply has no items.
        /// </summary>
        public void RichiediTipologieSiteMinder()
        {
            var richiesta = new HotelAvailRQRequest();
            richiesta.Security = new SecurityHeaderType();
            // The security header holds a token that Sender builds from the stored user and
            // password.
            richiesta.Security.Any = new[] { Sender.GetSiteMinderSecurityToken(parametri.Utente, parametri.Password) };
            richiesta.OTA_HotelAvailRQ = new OTA_HotelAvailRQ();
            // Each request gets a fresh GUID as EchoToken. TimeStampSpecified must be true, or
            // XmlSerializer leaves TimeStamp out of the XML.
            richiesta.OTA_HotelAvailRQ.EchoToken = Guid.NewGuid().ToString();
            richiesta.OTA_HotelAvailRQ.TimeStamp = DateTime.Now;
            richiesta.OTA_HotelAvailRQ.TimeStampSpecified = true;
            richiesta.OTA_HotelAvailRQ.Version = 1.0m;
            richiesta.OTA_HotelAvailRQ.POS = new SourceType[1];
            richiesta.OTA_HotelAvailRQ.POS[0] = new SourceType();
            richiesta.OTA_HotelAvailRQ.POS[0].RequestorID = new SourceTypeRequestorID { Type = "22", ID = "REQUESTOR_ID" };
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments = new OTA_HotelAvailRQAvailRequestSegments();
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment = new AvailRequestSegmentsTypeAvailRequestSegment[1];
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0] = new AvailRequestSegmentsTypeAvailRequestSegment();
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0].AvailReqType = AvailRequestSegmentsTypeAvailRequestSegmentAvailReqType.Room;
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0].HotelSearchCriteria = new AvailRequestSegmentsTypeAvailRequestSegmentHotelSearchCriteria();
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0].HotelSearchCriteria.Criterion = new HotelSearchCriteriaTypeCriterion[1];
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0].HotelSearchCriteria.Criterion[0] = new HotelSearchCriteriaTypeCriterion();
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0].HotelSearchCriteria.Criterion[0].HotelRef = new ItemSearchCriterionTypeHotelRef[1];
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0].HotelSearchCriteria.Criterion[0].HotelRef[0] = new ItemSearchCriterionTypeHotelRef();
            richiesta.OTA_HotelAvailRQ.AvailRequestSegments.AvailRequestSegment[0].HotelSearchCriteria.Criterion[0].HotelRef[0].HotelCode = parametri.CodiceHotel;
            var percorso = PercorsoTelematici + "\\richtipolSM" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            using (StreamWriter sw = new StreamWriter(percorso))
            {
                XmlSerializer serializer = new XmlSerializer(richiesta.GetType());
                // The security header is detached only while the file copy is written, so the
                // credentials token is kept out of the saved XML. It is restored before the
                // request is sent, so this order must be kept.
                var sicurezza = richiesta.Security;
                richiesta.Security = null;
                serializer.Serialize(sw, richiesta);
                richiesta.Security = sicurezza;
                sw.Flush();
                sw.Close();
            }
            var risposta = Sender.SiteMinder_HotelAvailRQ(richiesta);
            MessageBox.Show(risposta.Items[0].ToString());
        }
        /// <summary>
        /// Sends all availability records in one message and returns true for an empty list, for a
        /// reply with a success element, or for a reply with neither success nor errors. It returns
        /// false only on an errors element. Nothing is sent when no room type is selected, and the
        /// method then returns true.
        /// </summary>
        bool TrasmettiDisponibilitaSiteMinder(List<ChannelManager.Model.Disponibilita> dispon)
        {
            var esito = true;
            if (dispon.Count==0) return esito;
            if (Parametriinvio.ListaTipologie.Where(x => x.Selezione).Count() > 0)
            {
                var richiesta = new HotelAvailNotifRQRequest();
                richiesta.Security = new SecurityHeaderType();
                richiesta.Security.Any = new[] { Sender.GetSiteMinderSecurityToken(parametri.Utente, parametri.Password) };
                richiesta.OTA_HotelAvailNotifRQ = new OTA_HotelAvailNotifRQ();
                richiesta.OTA_HotelAvailNotifRQ.EchoToken = Guid.NewGuid().ToString();
                richiesta.OTA_HotelAvailNotifRQ.TimeStamp = DateTime.Now;
                richiesta.OTA_HotelAvailNotifRQ.TimeStampSpecified = true;
                richiesta.OTA_HotelAvailNotifRQ.Version = 1.0m;
                richiesta.OTA_HotelAvailNotifRQ.POS = new SourceType[1];
                richiesta.OTA_HotelAvailNotifRQ.POS[0] = new SourceType();
                richiesta.OTA_HotelAvailNotifRQ.POS[0].RequestorID = new SourceTypeRequestorID { Type = "22", ID = "REQUESTOR_ID" };
                richiesta.OTA_HotelAvailNotifRQ.AvailStatusMessages = new OTA_HotelAvailNotifRQAvailStatusMessages();
                richiesta.OTA_HotelAvailNotifRQ.AvailStatusMessages.HotelCode = parametri.CodiceHotel;
                List< LibreriaWS.WSSiteMinder.AvailStatusMessageType > vv=new List<AvailStatusMessageType >();
                foreach (var item in dispon)
                {
                    var ww = new AvailStatusMessageType();
                    int vendi = Libreria.FunzioniNumeriche.ToInt(item.Residue);
                    if (vendi < 0) vendi = 0;
                    ww.BookingLimit = vendi.ToString();
                    // The clamped count is written back into the caller's record, so the report
                    // lines built on success show the value actually sent. This change stays in
                    // the list after the method returns.
                    item.Residue = vendi;
                    ww.StatusApplicationControl = new LibreriaWS.WSSiteMinder.StatusApplicationControlType();
                    // FirstOrDefault requires the record's type id to exist in the configuration,
                    // otherwise reading CodiceChannelManager throws. Types with an empty channel
                    // code are skipped, after their residue has already been clamped.
                    ww.StatusApplicationControl.InvTypeCode= parametri.ListaTipologie.FirstOrDefault(x => x.Id == item.IdTipologieRisorse).CodiceChannelManager;
                    if (String.IsNullOrEmpty(ww.StatusApplicationControl.InvTypeCode))
                        continue;
                    ww.StatusApplicationControl.Start = item.Data.ToString("yyyy-MM-dd");
                    ww.StatusApplicationControl.End = item.DataFine.ToString("yyyy-MM-dd");
                    vv.Add(ww);
                }
                // If every record was skipped, an empty message array is still sent.
                richiesta.OTA_HotelAvailNotifRQ.AvailStatusMessages.AvailStatusMessage = vv.ToArray();
                var percorso = PercorsoTelematici + "\\sendavailSM" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
                using (StreamWriter sw = new StreamWriter(percorso))
                {
                    XmlSerializer serializer = new XmlSerializer(richiesta.GetType());
                    var sicurezza = richiesta.Security;
                    richiesta.Security = null;
                    serializer.Serialize(sw, richiesta);
                    richiesta.Security = sicurezza;
                    sw.Flush();
                    sw.Close();
                }
                BasicHttpBinding myWsHttpBinding = new BasicHttpBinding();
                myWsHttpBinding.CloseTimeout = TimeSpan.FromMinutes(1);
                myWsHttpBinding.OpenTimeout = TimeSpan.FromMinutes(1);
                myWsHttpBinding.ReceiveTimeout = TimeSpan.FromMinutes(10);
                myWsHttpBinding.SendTimeout = TimeSpan.FromMinutes(1);
                myWsHttpBinding.Security.Mode = BasicHttpSecurityMode.Transport;
                var risposta = Sender.SiteMinderOTA_HotelAvailNotifRQ(richiesta);
                // The reply copy uses a different prefix from the request copy, so both can share
                // the same per-second timestamp without overwriting each other.
                percorso = PercorsoTelematici + "\\respavailSM" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
                using (StreamWriter sw = new StreamWriter(percorso))
                {
                    XmlSerializer serializer = new XmlSerializer(risposta.GetType());
                    serializer.Serialize(sw, risposta);
                    sw.Flush();
                    sw.Close();
                }
                // The first success element ends the method with true. An errors element shows
                // only bridator first message and returns false. A reply with neither keeps esito true.
                foreach (var item in risposta.Items)
                {
                    if (item as SuccessType != null)
                    {
                        // The report lists every record in dispon, including those skipped for
                        // lacking a channel code.
                        foreach (var disp in dispon)
                            Resoconto = Resoconto + "Inviata disponibilità " + disp.Residue.ToString() + " dal " + disp.Data.ToString("dd/MM/yyyy") + " al " + disp.DataFine.ToString("dd/MM/yyyy") + " per la tipologia " + parametri.ListaTipologie.FirstOrDefault(x => x.Id == disp.IdTipologieRisorse).CodiceChannelManager + Environment.NewLine;
                        return true;
                    }
                    if (item as ErrorsType != null)
                    {
                        var coderr = item as ErrorsType;
                        // Only the first error text is shown, and the loop stops at this element.
                        MessageBox.Show(coderr.Error.First().Value);
                        esito = false;
                        break;
                    }
                }
            }
            return esito;
        }
        /// <summary>
        /// Converts the collection with ConvertiListaDisponibilita and sends it as one batch; the
        /// boolean result is discarded.
        /// </summary>
        void TrasmettiDisponibilitaSiteMinder(ObservableCollection<ChannelManager.Model.Disponibilita> listadispon)
        {
            var listag = ConvertiListaDisponibilita(listadispon).ToList();
            TrasmettiDisponibilitaSiteMinder(listag);
        }
        /// <summary>
        /// Loads a read response saved to disk and processes it as if it had come from the service.
        /// readPullSM receives the response, true and a new empty list, and its returned text is
        /// appended to Resoconto. XML that does not match the type makes Deserialize throw; the
        /// null check only covers a result of the wrong type.
        /// </summary>
        public void CaricaManualeSiteMinder(string nomefile)
        {
            using (var reader = new StreamReader(nomefile))
            {
                var app=reader.ReadToEnd();
                var serializer = new XmlSerializer(typeof(LibreriaWS.WSSiteMinder.PmsXchangeService.ReadRQResponse));
                using (var stringReader = new StringReader(app))
                {
                    var risposta=serializer.Deserialize(stringReader) as LibreriaWS.WSSiteMinder.PmsXchangeService.ReadRQResponse;
                    if (risposta != null)
                    {
                        var listadisponsm = new List<DisponSM>();
                        Resoconto += readPullSM(risposta,true,listadisponsm);
                    }
                }
            }
        }
    }
}
