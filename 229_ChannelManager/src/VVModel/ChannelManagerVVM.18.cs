/*
 * Keeps a hotel's availability, prices and bookings in step with external channel services for the
 * ChannelManager view model. InvioParametriVerticalBooking sends per-day room counts over a SOAP
 * client. Only if that step reports success does it send per-day prices, each call carrying a
 * UsernameToken from getSecurityToken and saving the reply as XML under PercorsoTelematici.
 * Bookings arrive either through the sendtoverticalbooking executable, whose output names a file
 * to deserialise, or from a file picked by hand. Both feed GetReservations, which saves, modifies
 * or cancels through provider and may send a confirmation back through the same executable. The
 * WuBook methods fetch room types for the user to map and fetch reservations to parse, and each
 * path adds its messages to Resoconto.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using Libreria;
using LibreriaWS;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.ServiceModel;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;
using welbeza = LibreriaWS.welbeza;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Returns true when no room type or price list is selected, because swok starts true and
        /// is reset to false only by a send. After each send it becomes true again only when a
        /// SuccessType item appears in the reply. A failed availability reply skips the price step
        /// entirely.
        /// </summary>
        private bool InvioParametriVerticalBooking()
        {
            BasicHttpBinding myBinding = new BasicHttpBinding();
            EndpointAddress endPointAddress = new EndpointAddress("https://channel.example/ota/OTA_PMS.php?wsdl");
            welbeza.OTA_PMS_PortTypeClient client = new welbeza.OTA_PMS_PortTypeClient(myBinding, endPointAddress);
            // The behaviour is attached before any call, so it applies to both requests sent
            // through this one client.
            client.Endpoint.EndpointBehaviors.Add(new MessageInspectorBehavior());

            bool swok = true;
            if (Parametriinvio.ListaTipologie.Where(x => x.Selezione).Count() > 0)
            {
                // Index of the next free Inventory slot; after the loops it equals the number of
                // entries filled.
                int contatore = 0;
                var request = new welbeza.OTA_HotelInvCountNotifRQ();
                request.Version = 1;
                request.POS = null;
                request.UniqueID = null;
                request.Inventories = new welbeza.InvCountType();
                request.Inventories.HotelCode = Parametri.CodiceHotel;
                // Starts with 99 slots and grows by 99 when full, so trailing slots stay null.
                // Example: 2 types over 60 days give 120 entries; at index 99 the array grows to
                // 198, leaving 78 null slots.
                request.Inventories.Inventory = new welbeza.BaseInvCountType[99];
                foreach (Tipologierisorse tipologia in Parametriinvio.ListaTipologie.Where(x => x.Selezione))
                {
                    // The range is inclusive, giving one entry per day from DataInizio to
                    // DataFine. If DataInizio is after DataFine, this type adds nothing.
                    for (DateTime myDate = Parametriinvio.DataInizio; myDate <= Parametriinvio.DataFine; myDate = myDate.AddDays(1))
                    {
                        // The room count for this type and day comes from the availability price
                        // list and is sent as the Count string.
                        int camcarr = provider.CaricaCamereContratto(Parametriinvio.ListinoDisponibilita.Id, tipologia.Id, myDate);
                        var stato = new welbeza.StatusApplicationControlType();
                        // Start and End are the same date, so each inventory entry covers exactly
                        // one day.
                        stato.Start = myDate.ToString("yyyy-MM-dd");
                        stato.End = myDate.ToString("yyyy-MM-dd");
                        stato.InvTypeCode = tipologia.Codice;
                        // Grows the array only when contatore reaches its length. The resize goes
                        // through a local because Array.Resize needs a ref variable, not a
                        // property.
                        if (contatore >= request.Inventories.Inventory.Length)
                        {
                            var inventory = request.Inventories.Inventory;
                            Array.Resize(ref inventory, contatore + 99);
                            request.Inventories.Inventory = inventory;
                        }
                        request.Inventories.Inventory[contatore] = new welbeza.BaseInvCountType();
                        request.Inventories.Inventory[contatore].StatusApplicationControl = stato;
                        request.Inventories.Inventory[contatore].InvCounts = new welbeza.BaseInvCountTypeInvCount[1];
                        request.Inventories.Inventory[contatore].InvCounts[0] = new welbeza.BaseInvCountTypeInvCount();
                        request.Inventories.Inventory[contatore].InvCounts[0].CountType = "1";
                        request.Inventories.Inventory[contatore].InvCounts[0].Count = camcarr.ToString();
                        contatore += 1;
                    }
                }
                // The header and addressing values are built fresh for this call, with a new GUID
                // as the message id.
                welbeza.SecurityHeaderType xheader = new welbeza.SecurityHeaderType();
                xheader.Any = new XmlElement[1];
                xheader.Any[0] = getSecurityToken();
                welbeza.AttributedURI messageId = new welbeza.AttributedURI();
                messageId.Value = Guid.NewGuid().ToString();
                welbeza.AttributedURI action = new welbeza.AttributedURI();
                action.Value = "http://www.myhotel.com/ws/ota";
                welbeza.EndpointReferenceType from = new welbeza.EndpointReferenceType();
                from.Address = new welbeza.AttributedURI();
                from.Address.Value = "http://schemas.xmlsoap.org/ws/2004/12/addressing/role/anonymous";
                welbeza.AttributedURI relatesTo = new welbeza.AttributedURI();
                relatesTo.Value = "http://www.myhotel.com/ws/ota/OTA_ReadRQ";
                welbeza.OTA_HotelInvCountNotifRS send_response = new welbeza.OTA_HotelInvCountNotifRS();
                // The addressing values are passed by ref, and the reply is delivered through
                // send_response.
                client.OTA_HotelInvCountNotif_Request(xheader, ref messageId, ref action, ref from, ref relatesTo, request, ref send_response);
                var serializer = new XmlSerializer(send_response.GetType());
                // The name carries a timestamp to the second. A second reply with the same name
                // replaces the first, because this StreamWriter constructor overwrites an existing
                // file.
                var xmlwriter = new System.IO.StreamWriter(PercorsoTelematici + @"\\responseavail" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml");
                serializer.Serialize(xmlwriter, send_response);
                // Success is claimed only when the reply lists a SuccessType among its Items.
                swok = false;
                foreach (var element in send_response.Items)
                {
                    if (element is welbeza.SuccessType)
                    {
                        swok = true;
                        break;
                    }
                }
            }
            if (swok)
            {
                // Runs when the availability step succeeded or was skipped, and only if at least
                // one price list is selected.
                if (Parametriinvio.ListaListini.Where(x => x.Selezione).Count() > 0)
                {
                    // Counts messages across all days, lists and types, and supplies each
                    // LocatorID.
                    int contatore = 0;
                    var request = new welbeza.OTA_HotelRateAmountNotifRQ();
                    request.RateAmountMessages = new welbeza.OTA_HotelRateAmountNotifRQRateAmountMessages();
                    request.RateAmountMessages.HotelCode = Parametri.CodiceHotel;
                    var rateamountmessages = new List<welbeza.RateAmountMessageType>();
                    // The loops go day, then list, then type, so messages are grouped by day.
                    // Example: 2 days, 1 list and 3 types give 6 messages with LocatorID 1 to 6.
                    for (DateTime myDate = Parametriinvio.DataInizio; myDate <= Parametriinvio.DataFine; myDate = myDate.AddDays(1))
                    {
                        foreach (Ctrhotel Listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
                        {
                            foreach (Tipologierisorse tipologia in Parametriinvio.ListaTipologie.Where(x => x.Selezione))
                            {
                                var rateamount = new welbeza.RateAmountMessageType();
                                contatore += 1;
                                rateamount.LocatorID = contatore.ToString();
                                rateamount.StatusApplicationControl = new welbeza.StatusApplicationControlType();
                                rateamount.StatusApplicationControl.Start = myDate.ToString("yyyy-MM-dd");
                                rateamount.StatusApplicationControl.End = myDate.ToString("yyyy-MM-dd");
                                rateamount.StatusApplicationControl.InvTypeCode = tipologia.Codice;
                                // One Rate is built per price row from provider. A day with no
                                // rows still sends its message, with an empty Rates array.
                                var rates = new List<welbeza.RateAmountMessageTypeRate>();

                                foreach (Ctrhotelprezzi prezzo in provider.CaricaprezziListino(Listino.Id, tipologia.Id, myDate))
                                {
                                    var rate = new welbeza.RateAmountMessageTypeRate();
                                    rate.MinLOS = "1";
                                    var baseByGuestAmts = new List<welbeza.RateUploadTypeBaseByGuestAmt>();
                                    var baseByGuestAmt = new welbeza.RateUploadTypeBaseByGuestAmt();
                                    // Only Prezzo1 is sent, as an after-tax EUR amount.
                                    // AmountAfterTaxSpecified must be true or XmlSerializer omits
                                    // the amount.
                                    baseByGuestAmt.AmountAfterTax = prezzo.Prezzo1.ToDecimal();
                                    baseByGuestAmt.AmountAfterTaxSpecified = true;
                                    baseByGuestAmt.CurrencyCode = "EUR";
                                    baseByGuestAmts.Add(baseByGuestAmt);
                                    rate.BaseByGuestAmts = baseByGuestAmts.ToArray();
                                    rates.Add(rate);
                                }
                                rateamount.Rates = rates.ToArray();
                                rateamountmessages.Add(rateamount);
                            }
                        }
                    }
                    request.RateAmountMessages.RateAmountMessage = rateamountmessages.ToArray();

                    welbeza.SecurityHeaderType xheader = new welbeza.SecurityHeaderType();
                    xheader.Any = new XmlElement[1];
                    xheader.Any[0] = getSecurityToken();
                    welbeza.AttributedURI messageId = new welbeza.AttributedURI();
                    messageId.Value = Guid.NewGuid().ToString();
                    welbeza.AttributedURI action = new welbeza.AttributedURI();
                    action.Value = "http://www.myhotel.com/ws/ota";
                    welbeza.EndpointReferenceType from = new welbeza.EndpointReferenceType();
                    from.Address = new welbeza.AttributedURI();
                    from.Address.Value = "http://schemas.xmlsoap.org/ws/2004/12/addressing/role/anonymous";
                    welbeza.AttributedURI relatesTo = new welbeza.AttributedURI();
                    relatesTo.Value = "http://www.myhotel.com/ws/ota/OTA_ReadRQ";
                    welbeza.MessageAcknowledgementType send_response = new welbeza.MessageAcknowledgementType();
                    // If the call throws, send_response keeps the empty object created above. That
                    // object is still saved, and with Items null the method returns false.
                    try
                    {
                        client.OTA_HotelRateAmountNotif_Request(xheader, ref messageId, ref action, ref from, ref relatesTo, request, ref send_response);
                    }
                    catch (Exception exc)
                    {
                        Resoconto += exc.Message + Environment.NewLine;
                    }
                    var serializer1 = new XmlSerializer(send_response.GetType());
                    var xmlwriter1 = new System.IO.StreamWriter(PercorsoTelematici + @"\\responserate" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml");
                    serializer1.Serialize(xmlwriter1, send_response);
                    swok = false;
                    if (send_response.Items!=null)
                    {                    
                        foreach (var element in send_response.Items)
                        {
                            if (element is welbeza.SuccessType)
                            {
                                swok = true;
                                break;
                            }
                        }
                    }
                }
            }
            return swok;
        }

        /// <summary>
        /// Builds the UsernameToken from Parametri.Utente and Parametri.Password. It is converted
        /// from XElement to XmlElement because the header's Any field takes XmlElement items.
        /// </summary>
        private XmlElement getSecurityToken()
        {
            var xelement = new XElement("UsernameToken", new XElement("Username", Parametri.Utente), new XElement("Password", Parametri.Password));
            var doc = new XmlDocument();
            doc.Load(xelement.CreateReader());
            return doc.DocumentElement;
        }
        /// <summary>
        /// Downloads bookings through the external sendtoverticalbooking executable. Bridator arguments
        /// are pipe-separated, and bridator standard output is either "ERR" plus a message or the path
        /// of the saved response file.
        /// </summary>
        private void RicezionePrenotazioniVerticalBooking()
        {
            // Called before the working directory and executable path are built from
            // Environment.CurrentDirectory.
            Libreria.Varie.RiposizionaDirectory();
            var proc = new System.Diagnostics.Process();
            proc.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\\eseguibili\\sendtoverticalbooking";
            proc.StartInfo.FileName = Environment.CurrentDirectory + "\\eseguibili\\sendtoverticalbooking\\sendtoverticalbooking.exe";
            proc.StartInfo.UseShellExecute = false;
            proc.StartInfo.RedirectStandardOutput = true;
            // The pipe-separated fields go in this order: operation, user, password, hotel code,
            // output folder.
            var args = "getreservation" + "|" + Parametri.Utente + "|" + Parametri.Password + "|" + Parametri.CodiceHotel + "|" + PercorsoTelematici;
            proc.StartInfo.Arguments = args;
            proc.StartInfo.CreateNoWindow = true;
            proc.Start();
            // Output is read to the end before WaitForExit, so a full output pipe cannot stall the
            // child. Line breaks are stripped so the text can serve as a file path.
            var filename = proc.StandardOutput.ReadToEnd().Replace("\r\n", string.Empty);
            proc.WaitForExit();
            if (filename.StartsWith("ERR"))
            {
                // Substring(4) drops "ERR" and the character after it. Example: "ERR:timeout"
                // leaves "timeout".
                Resoconto += filename.Substring(4) + Environment.NewLine;
            }
            else
            {
                var xmlSerializer = new XmlSerializer(typeof(welbeza.OTA_ResRetrieveRS));
                var otaresretrieve = new welbeza.OTA_ResRetrieveRS();
                // The stream is closed after deserialising. If the root is not OTA_ResRetrieveRS,
                // the cast gives null and no booking is processed.
                using (var fs = new System.IO.FileStream(filename, System.IO.FileMode.Open))
                {
                    otaresretrieve = xmlSerializer.Deserialize(fs) as welbeza.OTA_ResRetrieveRS;
                    if (otaresretrieve != null)
                        GetReservations(otaresretrieve, true); //carica le camere soltanto se mando conferma
                }
            }
        }

        /// <summary>
        /// Only ReservationsList items are read. A list, or its Items, being null ends the whole
        /// method, so later items are not examined. Statuses other than Commit, Modify and Cancel
        /// are ignored. idpms is set by provider through its out parameter.
        /// </summary>
        private void GetReservations(welbeza.OTA_ResRetrieveRS response, bool swsendoconfirm)
        {
            foreach (object item in response.Items)
            {
                if (item is welbeza.OTA_ResRetrieveRSReservationsList)
                {
                    var reservationlist = item as welbeza.OTA_ResRetrieveRSReservationsList;
                    if (reservationlist == null || reservationlist.Items == null)
                        return;
                    foreach (object reservation in reservationlist.Items)
                    {
                        if (reservation is welbeza.HotelReservationType hotelreservation)
                        {
                            int? idpms = null;
                            if (hotelreservation.ResStatus == "Commit")
                            {
                                Resoconto += provider.SalvaPrenotazioneVerticalBooking(hotelreservation, StrutturaCorrente.Id, out idpms,ref swnuoveoperazioni) + Environment.NewLine;
                            }
                            else if (hotelreservation.ResStatus == "Modify")
                            {
                                // A message is added only when provider returns true. It names the
                                // first HotelReservationIDs entry and has no trailing newline.
                                if (provider.ModificaPrenotazioneVerticalBooking(hotelreservation, strutturacorrente.Id,out idpms,ref swnuoveoperazioni))
                                    resoconto += "Modificata prenotazione VOUCHER " + hotelreservation.ResGlobalInfo.HotelReservationIDs[0].ResID_Value;
                            }
                            else if (hotelreservation.ResStatus == "Cancel")
                                resoconto+=provider.CancellaPrenotazioneVerticalBooking(hotelreservation, out idpms);
                            // A confirmation is sent only when provider produced a PMS id and the
                            // caller asked for one; its result is not checked here.
                            if (idpms.HasValue&swsendoconfirm)
                                sendConfirmationVerticalBooking(hotelreservation, idpms);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Loads a saved reply by hand and passes false, so no confirmation is sent for these
        /// bookings.
        /// </summary>
        internal void CaricaManualeVerticalBooking(string nomefile)
        {
            var xmlSerializer = new XmlSerializer(typeof(welbeza.OTA_ResRetrieveRS));
            var fs = new System.IO.FileStream(nomefile, System.IO.FileMode.Open);
            var xtr = XmlReader.Create(fs);
            welbeza.OTA_ResRetrieveRS otaresretrieve = xmlSerializer.Deserialize(xtr) as welbeza.OTA_ResRetrieveRS;
            GetReservations(otaresretrieve, false);
        }

        private bool sendConfirmationVerticalBooking(welbeza.HotelReservationType reservation, int? idpms)
        {
            // In the first UniqueID, '|' becomes '!' and spaces become '_', keeping the id as a
            // single field of the pipe-separated line. Example: "AB 12|3" becomes "AB_12!3".
            var args = "sendconf" + "|" + Parametri.Utente + "|" + Parametri.Password + "|" + Parametri.CodiceHotel + "|" + PercorsoTelematici + "|" + (reservation.UniqueID[0].ID).Replace('|', '!').Replace(' ', '_') + "|" + idpms.ToString();
            Libreria.Varie.RiposizionaDirectory();
            var proc = new System.Diagnostics.Process();
            proc.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\\eseguibili\\sendtoverticalbooking";
            proc.StartInfo.FileName = Environment.CurrentDirectory + "\\eseguibili\\sendtoverticalbooking\\sendtoverticalbooking.exe";
            proc.StartInfo.UseShellExecute = false;
            proc.StartInfo.RedirectStandardOutput = true;
            proc.StartInfo.Arguments = args;
            proc.StartInfo.CreateNoWindow = true;
            proc.Start();
            var filename = proc.StandardOutput.ReadToEnd().Replace("\r\n", string.Empty);
            proc.WaitForExit();
            // Any output not starting with "ERR" counts as success, whatever it contains.
            if (filename.StartsWith("ERR"))
            {
                Resoconto += filename.Substring(4) + Environment.NewLine;
                return false;
            }
            else
                return true;
    }

        /// <summary>
        /// Passes straight to provider, with no channel call.
        /// </summary>
        internal void AssegnazioneAutomaticaChannel()
        {
            provider.AssegnazioneAutomaticaChannel();
        }

        /// <summary>
        /// Builds a semicolon-separated argument line. A null date still adds an empty field, so
        /// every field keeps bridator position for the reader.
        /// </summary>
        public string createArgs(string operazione, string token, string nomefile, DateTime? data, string codepren)
        {
            StringBuilder sb = new StringBuilder(operazione);
            sb.Append(";" + token);
            sb.Append(";" + parametri.Utente);
            sb.Append(";" + parametri.Password);
            sb.Append(";" + parametri.CodiceHotel);
            sb.Append(";" + nomefile);
            // Example: createArgs("op", "t", "f", null, "c") gives
            // "op;t;user;password;hotel;f;;c".
            if (data.HasValue)
                sb.Append(";" + data.Value.ToString("dd/MM/yyyy"));
            else
                sb.Append(";");
            sb.Append(";" + codepren);
            return sb.ToString();
        }

        /// <summary>
        /// Builds a semicolon-separated line in this order: operation, user, password, hotel code,
        /// start date, end date, args, PercorsoTelematici. A null date leaves an empty field; with
        /// both dates null the line reads "op;user;password;hotel;;;args;folder".
        /// </summary>
        public string createArgsSB(string operazione, DateTime? datainizio, DateTime? datafine, string args)
        {
            StringBuilder sb = new StringBuilder(operazione);
            sb.Append(";" + parametri.Utente);
            sb.Append(";" + parametri.Password);
            sb.Append(";" + parametri.CodiceHotel);

            if (datainizio.HasValue)
                sb.Append(";" + datainizio.Value.ToString("dd/MM/yyyy"));
            else
                sb.Append(";");

            if (datafine.HasValue)
                sb.Append(";" + datafine.Value.ToString("dd/MM/yyyy"));
            else
                sb.Append(";");
            sb.Append(";" + args);
            sb.Append(";" + PercorsoTelematici);
            return sb.ToString();
        }

        /// <summary>
        /// For each Tipologia element, fills the view-model properties and shows a dialog bound to
        /// this instance, where the user sets IdTipologiaScelta. A false result stops the loop and
        /// skips AggiornaConfigurazione; a null result moves on to the next type.
        /// </summary>
        public void RichiediTipologieWuBooK()
        {
            var result = LibreriaWS.Sender.WuBookFetchRooms(Parametri.Utente, parametri.Password, parametri.CodiceHotel);
            // An empty reply shows a message box and changes no mapping.
            if (string.IsNullOrEmpty(result))
            {
                System.Windows.MessageBox.Show("Errore durante il download dei dati");
            }
            else
            {
                var document = XDocument.Parse(result);
                var tipologie = getDescendants(document, "Tipologia");
                foreach (var tipologia in tipologie)
                {
                    IdTipologia = int.Parse(getDescendantValue(tipologia, "Id"));
                    var codice = getDescendantValue(tipologia, "Codice");
                    DescrizioneTipologia = codice;
                    // Cleared before each dialog so an earlier choice cannot carry over. With no
                    // choice, FirstOrDefault finds no type and nothing changes.
                    IdTipologiaScelta = null;
                    CodiceTipologia = codice;
                    DescrizioneTipologia = getDescendantValue(tipologia, "Descrizione");
                    var WPFChannelManagerTipologie = new WPFChannelManagerTipologie(this);
                    bool? va = WPFChannelManagerTipologie.ShowDialog();
                    if (va == true)
                    {
                        var tiporisorsa = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                        if (tiporisorsa != null)
                        {
                            // The main slot is used when empty or already equal. An id already in
                            // slots 1 to 4 is left alone; otherwise the first empty slot takes it,
                            // and if all are full it is dropped. Example: main 5, slot 1 set to 7
                            // and the others empty, id 9 goes into slot 2.
                            if (tiporisorsa.IdChannelManager.IsNullOrZero() || tiporisorsa.IdChannelManager == IdTipologia)
                                tiporisorsa.IdChannelManager = IdTipologia;
                            else if (tiporisorsa.IdChannelManager1 == IdTipologia || tiporisorsa.IdChannelManager2 == IdTipologia || tiporisorsa.IdChannelManager3 == IdTipologia || tiporisorsa.IdChannelManager4 == IdTipologia)
                            {
                            }
                            else
                            {
                                if (tiporisorsa.IdChannelManager1.IsNullOrZero())
                                    tiporisorsa.IdChannelManager1 = IdTipologia;
                                else if (tiporisorsa.IdChannelManager2.IsNullOrZero())
                                    tiporisorsa.IdChannelManager2 = IdTipologia;
                                else if (tiporisorsa.IdChannelManager3.IsNullOrZero())
                                    tiporisorsa.IdChannelManager3 = IdTipologia;
                                else if (tiporisorsa.IdChannelManager4.IsNullOrZero())
                                    tiporisorsa.IdChannelManager4 = IdTipologia;
                            }
                        }
                    }
                    else
                    {
                        if (va == false)
                            return;
                    }
                }
                // Reached only when no dialog returned false.
                AggiornaConfigurazione();
            }
        }

        public void RicezionePrenotazioneWuBook()
        {
            string xmlcontent;
            // With no booking id and no dates, only new reservations are requested; otherwise the
            // supplied filters are passed on.
            if (string.IsNullOrEmpty(Parametriricezione.IdPrenotazione) && !Parametriricezione.DataInizio.HasValue && !Parametriricezione.DataFine.HasValue)
                xmlcontent = LibreriaWS.Sender.WuBookGetNewReservations(parametri.Utente, parametri.Password, parametri.CodiceHotel);
            else
                xmlcontent = LibreriaWS.Sender.WuBookGetReservation(parametri.Utente, parametri.Password, parametri.CodiceHotel, Parametriricezione.IdPrenotazione, parametriricezione.DataInizio, parametriricezione.DataFine);

            // The reply is written before it is checked, so even an empty reply leaves a file.
            // Milliseconds in the name separate calls made in the same second.
            var filename = PercorsoTelematici + "\\reservationsWB" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            System.IO.StreamWriter sw = new System.IO.StreamWriter(filename);
            sw.Write(xmlcontent);
            sw.Flush();
            sw.Close();
            if (string.IsNullOrEmpty(xmlcontent))
            {
                System.Windows.MessageBox.Show("Errore durante la ricezione delle prenotazioni");
            }
            else
            {
                var document = XDocument.Parse(xmlcontent);
                Resoconto += readWuBookReservations(document);
            }
        }

        /// <summary>
        /// Replaces Resoconto with the parse result instead of appending, unlike
        /// RicezionePrenotazioneWuBook.
        /// </summary>
        public void CaricaManualeWuBook(string nomefile)
        {
            using (System.IO.StreamReader sr = new System.IO.StreamReader(nomefile))
            {
                var xmlcontent = sr.ReadToEnd();
                var document = XDocument.Parse(xmlcontent);
                Resoconto = readWuBookReservations(document);
            }
        }
    }
}
