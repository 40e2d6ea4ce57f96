/*
 * Builds and sends XML messages for hotel channel-manager exchanges, and reads elements out of XML
 * by local name. createHandShake writes a SOAP acknowledgement signed with a WS-Security
 * UsernameToken digest, saves it to PercorsoTelematici and hands the file path to an external
 * sender executable. InviaBookingRulesPeriodo validates the send range, shows a dialog and then
 * dispatches on Parametri.Tipo. InvioParametriSimpleBooking serializes availability and then rate
 * requests from the selections in Parametriinvio; it stops early if the availability send fails.
 * RicezionePrenotazioniSimpleBooking and CaricaManualeSimpleBooking obtain reservation XML from
 * the service or from a file and both pass it to readSimpleBookingReservation.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.ComponentModel ;
using System.Windows.Threading;
using System.Windows ;
using System.Xml.Linq;
using System.Xml.XPath;
using System.Xml;
using Libreria ;
using ChannelManager.Main;
using System.Xml.Serialization;
using System.IO;
using System.Diagnostics;
using LibreriaWS;
using Microsoft.Win32;
using ChannelManager.Reservation;
using ChannelManager.Begin_Transaction;
using Controlli;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Matches on LocalName only, so elements are found whatever namespace prefix they carry;
        /// the query is lazy and runs when the caller enumerates it.
        /// </summary>
        IEnumerable<XElement> getExactDescendants(XElement element, string valore)
        {
            return from x in element.Descendants()
                   where x.Name.LocalName == valore
                   select x;

        }

        /// <summary>
        /// Same local-name match as getExactDescendants; the query is returned unevaluated.
        /// </summary>
        IEnumerable<XElement> getDescendants(XElement element, string valore)
        {
            try
            {
                var a = from x in element.Descendants()
                        where x.Name.LocalName == valore
                        select x;
                return a;
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Returns the text of the first descendant whose local name equals name, in document
        /// order, or null when there is none; nested child text is concatenated by XElement.Value.
        /// </summary>
        public string getDescendantValue(XElement element, string name)
        {
            XElement x =
            (from m in element.Descendants()
             where m.Name.LocalName == name
             select m).FirstOrDefault();

            if (x == null)
                return null;
            else
                return x.Value.ToString();
        }

        /// <summary>
        /// Writes a handshake acknowledgement for one reservation to a timestamped file and runs
        /// the external sender on it; resstatus selects which stored channel id is looked up.
        /// </summary>
        private void createHandShake(Model.RateTiger.RateResID resid, string resstatus)
        {
            // The millisecond timestamp keeps successive handshake files from overwriting each
            // other.
            string nomefile = PercorsoTelematici + @"\handshake" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            System.IO.StreamWriter outfile = new System.IO.StreamWriter(nomefile);

            DateTime appo = DateTime.Now;
            // The same DateTime instance feeds both the Created element and the digest input, so
            // the two strings match.
            string data1 = appo.ToString("yyyy-MM-ddThh:mm:ss.fffZ");

            string prtId = Guid.NewGuid().ToString();
            // A fresh nonce per message; its raw bytes go into the digest and its Base64 form goes
            // into the Nonce element.
            Byte[] nonce = CreateNonce();

            Byte[] dataB = System.Text.Encoding.UTF8.GetBytes(appo.ToString("yyyy-MM-ddThh:mm:ss.fffZ"));
            Byte[] pswB = System.Text.Encoding.UTF8.GetBytes(Parametri.Password);

            // Digest input is laid out as nonce bytes, then UTF-8 Created text, then UTF-8
            // password, following the username-token PasswordDigest form Base64(SHA1(nonce +
            // created + password)); e.g. a 16-byte nonce, a 24-byte timestamp and an 8-byte
            // password give a 48-byte buffer.
            Byte[] concat = new Byte[nonce.Length + dataB.Length + pswB.Length];
            Array.Copy(nonce, concat, nonce.Length);
            Array.Copy(dataB, 0, concat, nonce.Length, dataB.Length);
            Array.Copy(pswB, 0, concat, nonce.Length + dataB.Length, pswB.Length);

            System.Security.Cryptography.SHA1CryptoServiceProvider sha1 = new System.Security.Cryptography.SHA1CryptoServiceProvider();

            byte[] hash = sha1.ComputeHash(concat);

            // The Base64 SHA-1 hash is always 28 characters, because SHA-1 yields 20 bytes.
            string passworddigest = Convert.ToBase64String(hash);

            var sb = new StringBuilder();
            sb.AppendLine(@"<soapenv:Envelope xmlns:ser=""http://service.handshake.reservation.rtc.erevmax.com"" xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"">");
            sb.AppendLine(@"<soapenv:Header>");
            sb.AppendLine(@"  <wsse:Security soapenv:mustUnderstand=""1"" xmlns:wsse=""http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"" xmlns:wsu=""http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd"">");
            sb.AppendLine(@"   <wsse:UsernameToken wsu:Id=""ZENRELOR1"">");
            sb.AppendLine(@"    <wsse:Username>" + parametri.Utente + @"</wsse:Username>");
            sb.AppendLine(@"    <wsse:Password Type=""http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordDigest"">" + passworddigest + "</wsse:Password>");
            sb.AppendLine(@"    <wsse:Nonce EncodingType=""http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-soap-message-security-1.0#Base64Binary"">" + Convert.ToBase64String(nonce) + " </wsse:Nonce>");
            sb.AppendLine(@"    <wsu:Created>" + data1 + "</wsu:Created>");
            sb.AppendLine(@"   </wsse:UsernameToken>");
            sb.AppendLine(@"  </wsse:Security>");

            sb.AppendLine(@" </soapenv:Header>");
            sb.AppendLine(@" <soapenv:Body>");
            sb.AppendLine(@"  <ser:OTA_NotifReportRQ>");
            sb.AppendLine(@"	 <ser:Success/>");
            // Only type 14 ids get the NotifDetails block; for any other type the body carries
            // just the Success element.
            if (resid.Type == 14)
            {
                sb.AppendLine(@"	 <ser:NotifDetails>");
                sb.AppendLine(@"    	 <ser:HotelNotifReport>");
                sb.AppendLine(@"			<ser:HotelReservations>");
                sb.AppendLine(@"				<ser:HotelReservation>");
                sb.AppendLine(@"					<ser:UniqueID ID=""" + resid.UniqueID + @""" Type=""" + resid.Type.ToString() + @"""/>");
                sb.AppendLine(@"					<ser:ResGlobalInfo>");
                sb.AppendLine(@"						<ser:HotelReservationIDs>");

                int rtigerResId = 0;
                // The channel reservation id is looked up with code CO for confirmed or modified
                // bookings and CA when resstatus is exactly "Cancel".
                if (resstatus != "Cancel") rtigerResId = provider.getRateTigerdnrId(resid.RESId, "CO");
                else rtigerResId = provider.getRateTigerdnrId(resid.RESId, "CA");

                // A zero id means no stored channel id; the method closes the still-empty file and
                // returns without starting the sender.
                if (rtigerResId == 0)
                {
                    outfile.Close();
                    return;
                }

                sb.AppendLine(@"							<ser:HotelReservationID HotelReservationID_RPH=""" + resid.RPHId.ToString() + @""" ResID_Type=""" + resid.RESIdType.ToString() + @""" ResID_Value=""" + resid.RESId.ToString() + @"""/>");
                // The second id pairs ResID_Type 40 with the channel's own reservation number
                // found above.
                sb.AppendLine(@"							<ser:HotelReservationID ResID_Type=""40"" ResID_Value=""" + rtigerResId.ToString() + @"""/>");
                sb.AppendLine(@"						</ser:HotelReservationIDs>");
                sb.AppendLine(@"					</ser:ResGlobalInfo>");
                sb.AppendLine(@"				</ser:HotelReservation>");
                sb.AppendLine(@"			</ser:HotelReservations>");
                sb.AppendLine(@"		 </ser:HotelNotifReport>");
                sb.AppendLine(@"	 </ser:NotifDetails>");
            }

            sb.AppendLine(@" </ser:OTA_NotifReportRQ>");
            sb.AppendLine(@"</soapenv:Body>");
            sb.AppendLine(@"</soapenv:Envelope>");

            // The file must be complete and closed before the external process is started, because
            // the process reads it by path.
            outfile.Write(sb);
            outfile.Flush();
            outfile.Close();

            //formatta e controlla file
            XmlDocument doc = new XmlDocument();
            // Parsing the built text throws XmlException if the concatenated values produced
            // malformed XML, after the file has already been written.
            doc.InnerXml = sb.ToString();
            string xmldaconvertire = sb.ToString();
            string url = "https://connect.ratetiger.com/PullHandshakeService/services/PullHandshakeService?wsdl";

            Libreria.Varie.RiposizionaDirectory();

            Process process = new Process();
            process.StartInfo.UseShellExecute = false;
            process.StartInfo.RedirectStandardOutput = true;
            // Both the working directory and the executable path come from
            // Environment.CurrentDirectory, so they depend on the directory in effect after the
            // call above.
            process.StartInfo.WorkingDirectory = Environment.CurrentDirectory + @"\sendtoratetiger";
            process.StartInfo.FileName = Environment.CurrentDirectory + @"\sendtoratetiger\sendtoratetiger.exe";
            // The file path is quoted so that spaces in PercorsoTelematici survive as one
            // argument; the second argument picks the handshake mode.
            process.StartInfo.Arguments = "\"" + nomefile + "\" Handshake";

            process.Start();
            // Standard output is read to the end before WaitForExit, which avoids a deadlock when
            // the child fills the redirected pipe.
            string output = process.StandardOutput.ReadToEnd().Replace("\r\n", string.Empty);
            process.WaitForExit();

            return;
        }

        /// <summary>
        /// Entry point for sending booking rules over the selected period: validate dates, collect
        /// values in a dialog bound to this view model, then send through the channel given by
        /// Parametri.Tipo.
        /// </summary>
        internal void InviaBookingRulesPeriodo()
        {
            DateTime t1 = Parametriinvio.DataInizio;
            DateTime t2 = Parametriinvio.DataInizio;
            // Rejects a start after the end, or a start before today; a single-day range with
            // start equal to end passes.
            if ((Parametriinvio.DataInizio > Parametriinvio.DataFine) || Parametriinvio.DataInizio < DateTime.Now.Date)
            {
                MessageBox.Show("Controllare i periodi di aggiornamento");
                return;
            }

            // BookingRules is replaced each call and carries the range into the dialog and the
            // senders.
            BookingRules = new Model.Disponibilita();
            BookingRules.Data = Parametriinvio.DataInizio;
            BookingRules.DataFine = Parametriinvio.DataFine;

            WPFInvioDisponibilita disp = new WPFInvioDisponibilita(this);

            // ShowDialog returns a nullable bool; anything but true ends the method without
            // sending.
            if ((bool)(disp.ShowDialog()) == false) return;

            // Any Tipo value other than the two cases sends nothing and shows no message.
            switch (Parametri.Tipo)
            {
                case "RateTiger":
                    if (TrasmettiBookingRulesRateTiger(BookingRules)) MessageBox.Show("Aggiornamento BookingRules effettuato");
                    break;
                case "HotelBB":
                    if (TrasmettiDisponibilitaHotelBB(Parametriinvio.ListaDisponibilita, BookingRules)) MessageBox.Show("Aggiornamento BookingRules effettuato");
                    break;
            }

        }

        /// <summary>
        /// Sends availability first, then rates, for the selected room types and rate plans in
        /// Parametriinvio; returns true when nothing is selected, or the result of the last send
        /// attempted.
        /// </summary>
        private bool InvioParametriSimpleBooking()
        {
            bool output = true;
            // Availability is sent only if at least one room type is selected.
            if (Parametriinvio.ListaTipologie.Where(x=>x.Selezione).Count() > 0)
            {
                // LocatorID counter, unique within this one request and starting at 1.
                int dispId = 0;

                SimpleBooking.ModelDisponibilita.OTA_HotelAvailNotifRQ disponibilita = new SimpleBooking.ModelDisponibilita.OTA_HotelAvailNotifRQ();
                disponibilita.POS = null;
                disponibilita.UniqueID =null;
                disponibilita.AvailStatusMessages.HotelCode = Parametri.CodiceHotel;
                disponibilita.AvailStatusMessages.AvailStatusMessage = new List<SimpleBooking.ModelDisponibilita.AvailStatusMessageType>();

                foreach (var tip in Parametriinvio.ListaTipologie.Where(x=>x.Selezione))
                {

                    // One message per selected type per day, both ends inclusive; e.g. 2 types
                    // over a 3-day range give 6 messages with LocatorIDs 1 to 6.
                    for (DateTime data=Parametriinvio.DataInizio;data<=Parametriinvio.DataFine;data=data.AddDays(1))
                    {
                        // Room count for that type and day comes from the availability rate plan
                        // ListinoDisponibilita, so that field must be set before this call.
                        int numcamere = provider.CaricaCamereContratto(Parametriinvio.ListinoDisponibilita.Id, tip.Id, data);


                        SimpleBooking.ModelDisponibilita.AvailStatusMessageType disp = new SimpleBooking.ModelDisponibilita.AvailStatusMessageType();

                        dispId += 1;
                        disp.LocatorID = dispId.ToString();
                        disp.BookingLimit = numcamere.ToString();
                        disp.StatusApplicationControl.Start = data.ToString("yyyy-MM-dd");
                        disp.StatusApplicationControl.End = data.ToString("yyyy-MM-dd");
                        // The room type is identified to the channel by IdChannelManager, not by
                        // the local Id.
                        disp.StatusApplicationControl.InvTypeCode = tip.IdChannelManager.ToString();
                        disp.StatusApplicationControl.DestinationSystemCodes = null;
                        disp.HurdleRate = null;
                        disp.LengthsOfStay = null;
                        disp.UniqueID = null;
                        disp.Delta = null;
                        disp.RestrictionStatus = null;


                        disponibilita.AvailStatusMessages.AvailStatusMessage.Add(disp);

                    }

                }

                // The extension block carries a provider element with fixed attributes and then
                // the hotel agent credentials from Parametri.
                disponibilita.TPA_Extensions = new SimpleBooking.ModelDisponibilita.TPA_Extensions_Type();
                XmlDocument doc = new XmlDocument();
                XmlElement elem = doc.CreateElement("provider");
                elem.SetAttribute("Name", @"PROVIDER_NAME");
                elem.SetAttribute("Pwd", @"PROVIDER_PASSWORD");
                disponibilita.TPA_Extensions.Any.Add(elem);

                elem = doc.CreateElement("XMLHotelAgent");
                elem.SetAttribute("Name", Parametri.Utente);
                elem.SetAttribute("Pwd", Parametri.Password);
                disponibilita.TPA_Extensions.Any.Add(elem);

                XmlSerializer serializer = new XmlSerializer(disponibilita.GetType());
                var disponibilitastring = new StringWriter();
                serializer.Serialize(disponibilitastring, disponibilita);

                output = LibreriaWS.Sender.SimpleBookingSendAvail(disponibilitastring.ToString());
                // A failed availability send returns false immediately and the rates are not sent.
                if (output == false) return output;
            }

            // Rates require at least one selected rate plan; with no selected room types the loops
            // still create no messages.
            if (Parametriinvio.ListaListini.Where(x=>x.Selezione).Count() > 0)
            {
                int prezzoId = 0;

                SimpleBooking.ModelPrezzi.OTA_HotelRateAmountNotifRQ prezzi = new SimpleBooking.ModelPrezzi.OTA_HotelRateAmountNotifRQ();
                prezzi.RateAmountMessages = new SimpleBooking.ModelPrezzi.OTA_HotelRateAmountNotifRQRateAmountMessages();
                prezzi.RateAmountMessages.HotelCode = Parametri.CodiceHotel;
                prezzi.RateAmountMessages.RateAmountMessage = new List<SimpleBooking.ModelPrezzi.RateAmountMessageType>();

                // Loops run day, then rate plan, then room type, so messages are grouped by date;
                // e.g. 2 days × 2 plans × 3 types give 12 messages.
                for (DateTime data=Parametriinvio.DataInizio; data<=Parametriinvio.DataFine; data=data.AddDays(1))
                {
                    foreach (var lis in Parametriinvio.ListaListini.Where(x=>x.Selezione))
                    {

                       foreach (var tip in Parametriinvio.ListaTipologie.Where(x=>x.Selezione))
                        {
                            SimpleBooking.ModelPrezzi.RateAmountMessageType prezzotype = new SimpleBooking.ModelPrezzi.RateAmountMessageType();
                            prezzoId += 1;
                            prezzotype.LocatorID = prezzoId.ToString();
                            prezzotype.StatusApplicationControl = new SimpleBooking.ModelPrezzi.StatusApplicationControlType();
                            prezzotype.StatusApplicationControl.Start = data.ToString("yyyy-MM-dd");
                            prezzotype.StatusApplicationControl.End = data.ToString("yyyy-MM-dd");

                            prezzotype.StatusApplicationControl.InvTypeCode = tip.IdChannelManager.ToString();
                            prezzotype.StatusApplicationControl.RatePlanCode = lis.IdChannelManager.ToString();

                            prezzotype.Rates = new List<SimpleBooking.ModelPrezzi.RateAmountMessageTypeRate>();

                            // Each price row for the plan, type and day becomes one Rate entry;
                            // with no rows the message is still added with an empty Rates list.
                            using (var cursore = provider.CaricaprezziListino(lis.Id, tip.Id, data).GetEnumerator())
                            {
                                while (cursore.MoveNext())
                                {
                                    Model.Ctrhotelprezzi prezzo = cursore.Current;

                                    SimpleBooking.ModelPrezzi.RateAmountMessageTypeRate rt = new SimpleBooking.ModelPrezzi.RateAmountMessageTypeRate();

                                    // Every price's IdServizi must exist in
                                    // Parametri.ListaArrangiamenti, otherwise First throws
                                    // InvalidOperationException.
                                    rt.RateTier = Parametri.ListaArrangiamenti.First(x=>x.Id==prezzo.IdServizi).IdChannelManager.ToString();

                                    rt.MinLOS = "1";
                                    rt.BaseByGuestAmts = new List<SimpleBooking.ModelPrezzi.RateUploadTypeBaseByGuestAmt>();
                                    rt.BaseByGuestAmts.Add(new SimpleBooking.ModelPrezzi.RateUploadTypeBaseByGuestAmt()
                                    {
                                        AmountAfterTax = (Libreria.FunzioniNumeriche.ToDecimal(prezzo.Prezzo1) * 100).ToString("#########").Trim(),
                                        DecimalPlaces = "2"
                                    });

                                    prezzotype.Rates.Add(rt);
                                }
                            }



                            prezzi.RateAmountMessages.RateAmountMessage.Add(prezzotype);

                           

                        }

                    }
                }


                prezzi.TPA_Extensions = new SimpleBooking.ModelPrezzi.TPA_Extensions_Type();
                XmlDocument doc = new XmlDocument();
                XmlElement elem = doc.CreateElement("provider");
                elem.SetAttribute("Name", @"PROVIDER_NAME");
                elem.SetAttribute("Pwd", @"PROVIDER_PASSWORD");
                prezzi.TPA_Extensions.Any.Add(elem);

                elem = doc.CreateElement("XMLHotelAgent");
                elem.SetAttribute("Name", Parametri.Utente);
                elem.SetAttribute("Pwd", Parametri.Password);
                prezzi.TPA_Extensions.Any.Add(elem);

                XmlSerializer serializer = new XmlSerializer(typeof(SimpleBooking.ModelPrezzi.OTA_HotelRateAmountNotifRQ));

                string nomefile = PercorsoTelematici + @"\invioprezzi." + DateTime.Now.ToString("yyyy-MM-ddTHHmmss") + ".xml";
                var writer = new StringWriter();
                serializer.Serialize(writer, prezzi);

                // The rate send result becomes the method's return value.
                output = LibreriaWS.Sender.SimpleBookingSendRate(writer.ToString());

                
            }


            return output;

        }

        /// <summary>
        /// Loads send data for the current structure with id 15, overrides the range with fixed
        /// start and end values, and runs the availability update on it.
        /// </summary>
        internal void inviodate()
        {
            Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15);

            Parametriinvio.DataInizio = new DateTime(2019, 11, 1);
            Parametriinvio.DataFine = new DateTime(2019, 11, 3);

            // Keeps only room types with at least one channel mapping: any numeric
            // IdChannelManager field with a value, or any CodiceChannelManager field that is
            // non-empty.
            Parametriinvio.ListaTipologie = new ObservableCollection<Model.Tipologierisorse>(
                   Parametriinvio.ListaTipologie.Where(x =>
                   x.IdChannelManager.HasValue ||
                   x.IdChannelManager1.HasValue ||
                   x.IdChannelManager2.HasValue ||
                   x.IdChannelManager3.HasValue ||
                   x.IdChannelManager4.HasValue ||
                   x.CodiceChannelManager != null && x.CodiceChannelManager != string.Empty ||
                   x.CodiceChannelManager1 != null && x.CodiceChannelManager1 != string.Empty ||
                   x.CodiceChannelManager2 != null && x.CodiceChannelManager2 != string.Empty ||
                   x.CodiceChannelManager3 != null && x.CodiceChannelManager3 != string.Empty ||
                   x.CodiceChannelManager4 != null && x.CodiceChannelManager4 != string.Empty
                   ));


            // Picks the rate plan with the lowest IdChannelManager as the availability source;
            // null if there are no rate plans.
            Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();

            ListaTipologieFiltro = new ObservableCollection<Model.Tipologierisorse>(Parametriinvio.ListaTipologie);
            // A placeholder entry with Id 0 sits at index 0 and is selected as the filter, so the
            // list offers a choice beyond the real types.
            ListaTipologieFiltro.Insert(0, new Model.Tipologierisorse() { Id = 0, Codice = "000", Descrizione = "XX" });
            TipologiaFiltro = ListaTipologieFiltro[0];
            CaricaDateDisponibilita();
            EseguiAggiornamentoDisponibilita(Parametriinvio.ListaDisponibilita);
        }

        /// <summary>
        /// Builds a reservation request, saves request and response under PercorsoTelematici, then
        /// parses the response.
        /// </summary>
        private void RicezionePrenotazioniSimpleBooking()
        {

            SimpleBooking.ModelRichiestaPrenotazioni.OTA_HotelResNotifRQ ota = new SimpleBooking.ModelRichiestaPrenotazioni.OTA_HotelResNotifRQ();
            ota.TPA_Extensions = new SimpleBooking.ModelRichiestaPrenotazioni.TPA_Extensions_Type();

            XmlDocument doc = new XmlDocument();
            XmlElement elem = doc.CreateElement("provider");
            elem.SetAttribute("Name", @"PROVIDER_NAME");
            elem.SetAttribute("Pwd", @"PROVIDER_PASSWORD");
            ota.TPA_Extensions.Any.Add(elem);

            elem = doc.CreateElement("XMLHotelAgent");
            elem.SetAttribute("Name", Parametri.Utente);
            elem.SetAttribute("Pwd", Parametri.Password);
            ota.TPA_Extensions.Any.Add(elem);

            elem = doc.CreateElement("Filter");
            elem.SetAttribute("HotelCode", Parametri.CodiceHotel);
            // DataInizio and DataFine must both have values; .Value throws
            // InvalidOperationException otherwise.
            elem.SetAttribute("Start", Parametriricezione.DataInizio.Value.ToString("yyyy-MM-dd"));
            elem.SetAttribute("End", Parametriricezione.DataFine.Value.ToString("yyyy-MM-dd"));
            string prenotazioneId = string.Empty;
            // An empty booking code is sent as an empty Code attribute rather than being left out.
            if (!(string.IsNullOrEmpty(Parametriricezione.IdPrenotazione))) prenotazioneId = Parametriricezione.IdPrenotazione;
            elem.SetAttribute("Code", prenotazioneId);
            string filtertype = "all";
            // The new/cancelled switches only narrow the filter when a booking id is given; they
            // must hold values then, because the casts throw on null.
            if (!(string.IsNullOrEmpty(Parametriricezione.IdPrenotazione)))
            {
                // Exactly one switch set gives "new" or "canc"; both set or both clear leaves
                // "all".
                if ((bool)Parametriricezione.swNuove == true && (bool)Parametriricezione.swCancellate == false) filtertype = "new";
                if ((bool)Parametriricezione.swNuove == false && (bool)Parametriricezione.swCancellate == true) filtertype = "canc";
            }
            elem.SetAttribute("FilterType", filtertype);
            
            ota.TPA_Extensions.Any.Add(elem);

            XmlSerializer serializer = new XmlSerializer(typeof(SimpleBooking.ModelRichiestaPrenotazioni.OTA_HotelResNotifRQ));
            var writer = new StringWriter();
            serializer.Serialize(writer, ota);
            string nomefile = PercorsoTelematici + @"\requestSB" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            System.IO.StreamWriter outfile = new System.IO.StreamWriter(nomefile);
            // Writing the StringWriter writes its ToString text, so the saved file matches the
            // string sent below.
            outfile.Write(writer);
            outfile.Flush();
            outfile.Close();

            string result = LibreriaWS.Sender.SimpleBookingGetReservations(writer.ToString());
            nomefile = PercorsoTelematici + @"\responseSB" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            XmlTextWriter xmlWriter = new XmlTextWriter(nomefile, System.Text.Encoding.UTF8);
            XmlDocument response1 = new XmlDocument();
            // Loading the response into an XmlDocument throws if the service did not return
            // well-formed XML, before anything is saved or parsed.
            response1.InnerXml = result;
            response1.WriteContentTo(xmlWriter);
            xmlWriter.Close();

            readSimpleBookingReservation(result);
        }

        /// <summary>
        /// Reads a reservation response saved earlier and runs it through the same parser as the
        /// online path.
        /// </summary>
        public void CaricaManualeSimpleBooking(string nomefile)
        {
            XmlDocument readme = new XmlDocument();
            readme.Load(nomefile);
            readSimpleBookingReservation(readme.InnerXml);
        }
    }
}
