/*
 * Builds XML requests for three channel services, sends them, and applies the replies to the
 * hotel's room-type mapping and bookings. The first method sends one availability-rule update for
 * a room type and rate plan and reads success from the reply. The hotel-management methods send
 * the hotel code and a license-chosen certificate, reject replies whose root is not Risposta or
 * that carry an Errore, and then either map room types or pass each Prenotazione to
 * readreservationHotelManagement. That method saves, cancels or replaces the booking through
 * provider and confirms it with an external program. The OctoRate methods fetch room types, push
 * one day's free units per call, and request bookings by creation date. Both room-type imports
 * share IdTipologia, DescrizioneTipologia and IdTipologiaScelta with the
 * WPFChannelManagerTipologie dialog, and both finish with AggiornaConfigurazione.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using ChannelManager.Model.HotelManagement;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading.Tasks;
using System.Xml;
using System.Xml.Linq;
using System.IO;
using Libreria;
using LibreriaWS;
using Libreria.GestioneTabelle;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : System.ComponentModel.INotifyPropertyChanged
    {
        #region "OTAV2"
        /// <summary>
        /// Sends one rule update covering one room type and one rate plan. The date range comes
        /// from the shared Parametriinvio rather than from disponibilita, so the caller must set
        /// that range first. The request is saved under PercorsoTelematici before it is sent.
        /// </summary>
        private bool TrasmettiBookingRulesHotelBB(Disponibilita disponibilita)
        {
            // The name carries a timestamp to the second, so each send leaves its own request file
            // in the folder.
            string NomeTelegrammaInviato = PercorsoTelematici + "\\sendavailBB" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            XmlDocument doc = new XmlDocument();
            XmlDeclaration dec = doc.CreateXmlDeclaration("1.0", "UTF-8", null);

            // The root element is appended straight to the document. Username, Password and
            // PropertyCode are its first children, in that order, followed by RoomTypes.
            XmlElement AvailabilityUpdateRequest = doc.CreateElement("AvailabilityUpdateRequest");
            doc.AppendChild(AvailabilityUpdateRequest);
            XmlElement Username = doc.CreateElement("Username");
            Username.InnerText = Parametri.Utente;
            AvailabilityUpdateRequest.AppendChild(Username);
            XmlElement Password = doc.CreateElement("Password");
            Password.InnerText = Parametri.Password;
            AvailabilityUpdateRequest.AppendChild(Password);
            XmlElement PropertyCode = doc.CreateElement("PropertyCode");
            PropertyCode.InnerText = Parametri.CodiceHotel;
            AvailabilityUpdateRequest.AppendChild(PropertyCode);
            XmlElement RoomTypes = doc.CreateElement("RoomTypes");
            AvailabilityUpdateRequest.AppendChild(RoomTypes);
            XmlElement RoomType = doc.CreateElement("RoomType");
            XmlAttribute rid = doc.CreateAttribute("id");
            rid.Value = provider.GetCodiceChannelBB(disponibilita.IdTipologieRisorse);
            RoomType.Attributes.Append(rid);
            RoomTypes.AppendChild(RoomType);
            XmlElement Rates = doc.CreateElement("Rates");
            RoomType.AppendChild(Rates);
            XmlElement Rate = doc.CreateElement("Rate");
            Rates.AppendChild(Rate);
            XmlAttribute sid = doc.CreateAttribute("id");
            sid.Value = provider.GetCodiceChannelBBListino(disponibilita.IdCtrHotelPrezzi);
            Rate.Attributes.Append(sid);
            XmlElement Period = doc.CreateElement("Period");
            Rate.AppendChild(Period);
            XmlAttribute startdate = doc.CreateAttribute("start");
            // Both bounds are written as yyyy-MM-dd attributes of Period, taken from the send
            // parameters and not from disponibilita.
            startdate.Value = Parametriinvio.DataInizio.ToString("yyyy-MM-dd");
            XmlAttribute endtdate = doc.CreateAttribute("end");
            endtdate.Value = Parametriinvio.DataFine.ToString("yyyy-MM-dd");
            Period.Attributes.Append(startdate);
            Period.Attributes.Append(endtdate);
            // Every rule element is optional: a null value leaves bridator element out, so the channel
            // receives only the rules that are set.
            if (disponibilita.Closed != null)
            {
                XmlElement Closed = doc.CreateElement("Closed");
                if ((bool)disponibilita.Closed)
                    Closed.InnerText = "true";
                else
                    Closed.InnerText = "false";
                Rate.AppendChild(Closed);
                Rate.AppendChild(Closed);
            }
            if (disponibilita.MinimumStay != null)
            {
                XmlElement MinStay = doc.CreateElement("MinStay");
                // The cast is only reached after the null check, so the nullable value is always
                // present here.
                MinStay.InnerText = ((int)disponibilita.MinimumStay).ToString();
                Rate.AppendChild(MinStay);
            }
            if (disponibilita.MaxStay != null)
            {
                XmlElement MaxStay = doc.CreateElement("MaxStay");
                MaxStay.InnerText = ((int)disponibilita.MaxStay).ToString();
                Rate.AppendChild(MaxStay);
            }
            if (disponibilita.ClosedToArrival != null)
            {
                XmlElement ClosedArrival = doc.CreateElement("ClosedArrival");
                if ((bool)disponibilita.ClosedToArrival)
                    ClosedArrival.InnerText = "true";
                else
                    ClosedArrival.InnerText = "false";
                Rate.AppendChild(ClosedArrival);
            }
            if (disponibilita.ClosedToDeparture != null)
            {
                XmlElement ClosedDeparture = doc.CreateElement("ClosedDeparture");
                if ((bool)disponibilita.ClosedToDeparture)
                    ClosedDeparture.InnerText = "true";
                else
                    ClosedDeparture.InnerText = "false";
                Rate.AppendChild(ClosedDeparture);
            }
            // The document is saved to disk first because SendHotelBB takes the file path, not the
            // XML text.
            doc.Save(NomeTelegrammaInviato);

            // SendHotelBB is given the saved file and bridator result is parsed as XML. Success is
            // decided only by the presence of an "ok" descendant.
            XDocument doccmm = XDocument.Parse(SendHotelBB(NomeTelegrammaInviato));

            if (XMLHelper.getDescendants(doccmm,"ok") != null)
                return true;
            else
                return false;
        }
        #endregion "OTAV2"
        #region "HOTEL MANAGEMENT"
        /// <summary>
        /// Chooses the Cert value from InfoGlobali.LicenzaUso. Any license other than the three
        /// listed leaves an empty string, and that empty value is still sent in every
        /// hotel-management request.
        /// </summary>
        private string getCert()
        {
            string cert = string.Empty;
            switch(InfoGlobali.LicenzaUso)
            {
                case "9999":
                    cert = "HOTELMANAGEMENT_CERT_PLACEHOLDER_1";
                    break;
                case "758":
                    cert = "HOTELMANAGEMENT_CERT_PLACEHOLDER_2";
                    break;
                case "935":
                    cert = "HOTELMANAGEMENT_CERT_PLACEHOLDER_3";
                    break;
            }
            return cert;
        }
        /// <summary>
        /// Asks the channel for its room types, then shows the mapping dialog once per type. The
        /// local type the user picks records the channel id in its first free mapping slot.
        /// </summary>
        public void RichiediTipologieHotelManagement()
        {
            // The timestamp runs to milliseconds, so requests made within the same second still
            // get separate files.
            string filename = PercorsoTelematici + "\\hmgetrooms" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            XDocument xmldoc = new XDocument(
                new XDeclaration("1.0", "", ""));
            XElement richiesta = new XElement("Request",
                    new XElement("IdHotel", Parametri.CodiceHotel),
                    new XElement("Cert", getCert())

                );
            xmldoc.Add(richiesta);
            xmldoc.Save(filename);
            // The async send runs on a pool thread and .Result blocks until the reply text
            // arrives. Waiting this way avoids resuming on the UI context that the blocked caller
            // holds. The operation name is "idcamere".
            var line = Task.Run(async () => await LibreriaWS.Sender.HotelManagementSendRequest(xmldoc.ToString(), "idcamere", PercorsoTelematici)).Result;

            XDocument document = XDocument.Parse(line);
            // Any root other than Risposta counts as a failure. Only a generic message is shown
            // and nothing is imported.
            if (document.Root.Name != "Risposta")
            { 
                System.Windows.MessageBox.Show("Errore durante la richiesta dati");
                return;
            }
            // When the reply carries an Errore element, its text has already been shown and the
            // import stops.
            if (checkErrorHotelManagement(document.Root))
                return;
            var xe = getDescendants(document, "Camere");
            if (xe == null)
            {
                System.Windows.MessageBox.Show("Nessune tipologia da importare");
            }
            List<Libreria.GestioneTabelle.Tabelle> lstperc = new List<Libreria.GestioneTabelle.Tabelle>();
            Libreria.GestioneTabelle.Tabelle tb = new Libreria.GestioneTabelle.Tabelle();
            // Walks every descendant in document order. An IdCamera element starts a new entry,
            // and any other element's value becomes the description of the latest entry. For
            // example, IdCamera 4 followed by "Doppia" gives {4, "Doppia"}. A value that comes
            // before the first IdCamera lands in the initial tb, which is never added to the list.
            foreach (XElement item in xe.Descendants())
            {
                if (item.Name == "IdCamera")
                {
                    tb = new Libreria.GestioneTabelle.Tabelle();
                    tb.Id = int.Parse(item.Value);
                    lstperc.Add(tb);
                }
                else
                    tb.Descrizione = item.Value;
            }
            foreach (Libreria.GestioneTabelle.Tabelle p in lstperc)
            {
                // The dialog is built with this, reads these properties and writes
                // IdTipologiaScelta. Resetting that field to null keeps the previous type's choice
                // from carrying over.
                IdTipologia = p.Id;
                string desc = p.Descrizione;
                DescrizioneTipologia = desc;
                IdTipologiaScelta = null;
                WPFChannelManagerTipologie f = new WPFChannelManagerTipologie(this);
                var ris = f.ShowDialog();
                // A true result records the mapping. A false result leaves the method before
                // AggiornaConfigurazione. A null result skips this type and moves on to the next.
                if (ris == true)
                {
                    var tipsel = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                    if (tipsel != null)
                    {
                        // The primary slot takes the id when it is empty or already equal to it.
                        // Otherwise the id goes into the first empty extra slot, unless one
                        // already holds it. Example: with primary 3 and slot1 7, importing 9
                        // stores 9 in slot2. When all four extra slots are full, nothing is
                        // recorded.
                        if (tipsel.IdChannelManager.IsNullOrZero() || tipsel.IdChannelManager == IdTipologia)
                            tipsel.IdChannelManager = IdTipologia;
                        else
                        {
                            if (tipsel.IdChannelManager1 != IdTipologia && tipsel.IdChannelManager2 != IdTipologia && tipsel.IdChannelManager3 != IdTipologia && tipsel.IdChannelManager4 != IdTipologia)
                            {
                                if (tipsel.IdChannelManager1.IsNullOrZero())
                                    tipsel.IdChannelManager1 = IdTipologia;
                                else if (tipsel.IdChannelManager2.IsNullOrZero())
                                    tipsel.IdChannelManager2 = IdTipologia;
                                else if (tipsel.IdChannelManager3.IsNullOrZero())
                                    tipsel.IdChannelManager3 = IdTipologia;
                                else if (tipsel.IdChannelManager4.IsNullOrZero())
                                    tipsel.IdChannelManager4 = IdTipologia;
                            }
                        }
                    }
                }
                else
                    if (ris == false)
                    return;
            }
            // Runs once, after every returned type has been through the dialog.
            AggiornaConfigurazione();
        }

        /// <summary>
        /// Processes each Prenotazione in a local file as if it had just been received. No Risposta
        /// or Errore check is made here.
        /// </summary>
        public void CaricaManualeHotelManagement(string nomefile)
        {
            XDocument document = XDocument.Load(nomefile);
            var xe = getExactDescendants(document, "Prenotazione");
            foreach (XElement item in xe)
            {
                readreservationHotelManagement(item);
            }
        }
        /// <summary>
        /// Sends the same IdHotel and Cert request used for room types, but with the operation
        /// "prenotazioni". Each returned booking is then handled by readreservationHotelManagement.
        /// </summary>
        public void RicezionePrenotazioneHotelManagement()
        {
            string filename = PercorsoTelematici + "\\hmgetrservations" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            XDocument xmldoc = new XDocument(
                new XDeclaration("1.0", "", ""));
            XElement richiesta = new XElement("Request",
                    new XElement("IdHotel", Parametri.CodiceHotel),
                    new XElement("Cert", getCert())

                );
            xmldoc.Add(richiesta);
            xmldoc.Save(filename);
            var line = Task.Run(async () => await LibreriaWS.Sender.HotelManagementSendRequest(xmldoc.ToString(), "prenotazioni", PercorsoTelematici)).Result;

            XDocument document = XDocument.Parse(line);
            if (document.Root.Name != "Risposta")
            {
                System.Windows.MessageBox.Show("Errore durante la richiesta dati");
                return;
            }
            if (checkErrorHotelManagement(document.Root))
                return;
            // Each booking is read, applied and, where the provider step succeeds, confirmed back
            // to the channel one at a time. An exception stops the remaining bookings.
            var xe = getExactDescendants(document, "Prenotazione");
            foreach (XElement item in xe)
            {
                readreservationHotelManagement(item);
            }
        }

        /// <summary>
        /// Turns one Prenotazione element into the model, applies it according to Status, and
        /// confirms it to the channel.
        /// </summary>
        private void readreservationHotelManagement(XElement item)
        {
            Model.HotelManagement.Prenotazione tele = new Model.HotelManagement.Prenotazione();
            // Esito is read after each provider call to decide whether to confirm, so it has to
            // start out false.
            tele.Esito = false;

            // DateTime.Parse uses the current culture. A missing or unparsable date throws before
            // anything is saved.
            tele.DataArrivo = DateTime.Parse(XMLHelper.getDescendantValue(item, "DataArrivo"));
            tele.IdPrenotazione = XMLHelper.getDescendantValue(item, "IdPrenotazione");
            // A booking whose arrival is before today is confirmed to the channel without being
            // stored.
            if (tele.DataArrivo.Date < DateTime.Now.Date)
            {
                confermaPrenotazioneHotelManagement(tele.IdPrenotazione);
                return;
            }
            tele.Nome = XMLHelper.getDescendantValue(item, "Nome");
            tele.Indirizzo = XMLHelper.getDescendantValue(item, "Indirizzo");
            tele.Citta = XMLHelper.getDescendantValue(item, "Citta");
            tele.Nazione = XMLHelper.getDescendantValue(item, "Nazione");
            tele.Email = XMLHelper.getDescendantValue(item, "Email");
            tele.DataPartenza = DateTime.Parse(XMLHelper.getDescendantValue(item, "DataPartenza"));
            // The amount arrives with a dot separator and is rewritten with a comma before parsing
            // with the current culture, so "120.50" becomes "120,50". This only reads as 120.50
            // under a culture that uses a comma as bridator decimal separator.
            tele.ImportoPrenotazione = decimal.Parse(XMLHelper.getDescendantValue(item, "ImportoPrenotazione").Replace('.', ','));
            tele.NumeroCarta = XMLHelper.getDescendantValue(item, "NumeroCarta");
            tele.ScadenzaCarta = XMLHelper.getDescendantValue(item, "ScadenzaCarta");
            tele.NomeTitolare = XMLHelper.getDescendantValue(item, "NomeTitolare");
            tele.Note = XMLHelper.getDescendantValue(item, "Note");
            tele.Status = XMLHelper.getDescendantValue(item, "Status");
            tele.TipoCarta = XMLHelper.getDescendantValue(item, "TipoCarta");
            tele.Camere = new List<Model.HotelManagement.Camera>();
            foreach (XElement el in getDescendants(item, "Camera"))
            {
                Model.HotelManagement.Camera camera = new Model.HotelManagement.Camera();
                string s = XMLHelper.getDescendantValue(el, "IdCamera");
                // When IdCamera is missing, only license 758 maps the room name to a fixed id. For
                // example, "Doppia superior" upper-cases to "DOPPIA SUPERIOR" and gives 7.
                // Unlisted names, or any other license, leave IdCamera at 0.
                if (string.IsNullOrEmpty(s))
                {
                    if (InfoGlobali.LicenzaUso == "758")
                    {
                        string nc = XMLHelper.getDescendantValue(el, "NomeCamera");
                        switch (nc.ToUpper())
                        {
                            case "DOPPIA ECONOMY":
                                camera.IdCamera = 5;
                                break;
                            case "DOPPIA":
                                camera.IdCamera = 10;
                                break;
                            case "DOPPIA USO SINGOLO":
                                camera.IdCamera = 6;
                                break;
                            case "DOPPIA SUPERIOR":
                                camera.IdCamera = 7;
                                break;
                            case "TRIPLA":
                                camera.IdCamera = 3;
                                break;
                            case "SINGOLA":
                            case "SINGLE":
                                camera.IdCamera = 1;
                                break;
                            case "QUADRUPLA":
                                camera.IdCamera = 13;
                                break;
                        }

                    }
                }
                else
                    camera.IdCamera = int.Parse(XMLHelper.getDescendantValue(el, "IdCamera"));
                // A zero id becomes 1, so an unmapped room falls back to type 1.
                if (camera.IdCamera == 0) camera.IdCamera = 1;
                camera.NomeCamera = XMLHelper.getDescendantValue(el, "NomeCamera");
                // int.Parse throws on a missing or non-numeric NumeroCamera, Adulti or Bambini
                // value. That aborts this booking and, through the caller's loop, the bookings
                // after it.
                camera.NumeroCamera = int.Parse(XMLHelper.getDescendantValue(el, "NumeroCamera"));
                camera.Adulti = int.Parse(XMLHelper.getDescendantValue(el, "Adulti"));
                camera.Bambini = int.Parse(XMLHelper.getDescendantValue(el, "Bambini"));
                tele.Camere.Add(camera);
            }
            // Attiva saves and Cancellata cancels. Modificata cancels and then saves again. A
            // booking is confirmed only when its provider step sets Esito, so failed ones stay
            // unconfirmed. Any other status is confirmed without changing local data. Every
            // provider result string is appended to Resoconto.
            switch (tele.Status)
            {
                case "Attiva":
                    Resoconto += provider.SalvaPrenotazioneHotelManagement(tele,StrutturaCorrente.Id) + Environment.NewLine;
                    if(tele.Esito)
                    {
                        swnuoveoperazioni = true;
                        confermaPrenotazioneHotelManagement(tele.IdPrenotazione);
                    }
                    break;
                case "Cancellata":
                    Resoconto += provider.CancellaPrenotazioneHotelManagement(tele) + Environment.NewLine;
                    if (tele.Esito)
                    {
                        swnuoveoperazioni = true;
                        confermaPrenotazioneHotelManagement(tele.IdPrenotazione);
                    }
                    break;
                case "Modificata":
                    Resoconto += provider.CancellaPrenotazioneHotelManagement(tele) + Environment.NewLine;
                    if (tele.Esito)
                    {
                        // Reset so that the Esito checked next reflects only the save, not the
                        // earlier cancel.
                        tele.Esito = false;
                        Resoconto += provider.SalvaPrenotazioneHotelManagement(tele, StrutturaCorrente.Id) + Environment.NewLine;
                        if (tele.Esito)
                        {
                            confermaPrenotazioneHotelManagement(tele.IdPrenotazione);
                           swnuoveoperazioni = true;

                       }
                    }
                    break;
                default:
                    confermaPrenotazioneHotelManagement(tele.IdPrenotazione);
                    break;
            }
        }
        /// <summary>
        /// Builds a confirmation request holding the booking id and saves it to a file. It then
        /// runs sendtohotelmanagement.exe on that file with the argument "conferma" and waits for
        /// it to finish.
        /// </summary>
        private void confermaPrenotazioneHotelManagement(string idprenotazione)
        {
            string NomeTelegramma = PercorsoTelematici + "\\hmconfreservation" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            XDocument xmldoc = new XDocument(
                new XDeclaration("1.0", "", ""));
            XElement richiesta = new XElement("Request",
                    new XElement("IdHotel", Parametri.CodiceHotel),
                    new XElement("Cert", getCert()),
                    new XElement("IdPrenotazione", idprenotazione)

                );
            xmldoc.Add(richiesta);
            xmldoc.Save(NomeTelegramma);

            // The path is quoted so a folder with spaces reaches the program as one argument.
            string parametro = "\"" + NomeTelegramma + "\" conferma";

            // The program path is built from Environment.CurrentDirectory, so the directory has to
            // be reset before those paths are read.
            Varie.RiposizionaDirectory();

            Process p;
            p = new Process();
            p.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\\sendtohotelmanagement";
            p.StartInfo.FileName = Environment.CurrentDirectory + "\\sendtohotelmanagement\\sendtohotelmanagement.exe";
            p.StartInfo.UseShellExecute = false;
            p.StartInfo.RedirectStandardOutput = true;
            p.StartInfo.Arguments = parametro;
            p.StartInfo.CreateNoWindow = true;
            p.Start();
            // Reading standard output to its end before WaitForExit keeps the child from blocking
            // on a full output pipe.
            string output = p.StandardOutput.ReadToEnd().Replace("\r\n", String.Empty);

            p.WaitForExit();

        }
        /// <summary>
        /// Returns true when the reply contains an Errore element. Only the first such element's
        /// text is shown.
        /// </summary>
        private bool checkErrorHotelManagement(XElement risposta)
        {
            bool esito = false;
            // The response counts as an error only when it contains an Errore element; bridator text is
            // shown to the user.
            var xe = getDescendants(risposta, "Errore").FirstOrDefault();
            if (xe != null)
            {
                esito = true;
                System.Windows.MessageBox.Show(xe.Value);
            }
            return esito;
        }

        /// <summary>
        /// Sends the saved request file as the POST body to hotelmanagementurl plus operation plus
        /// ".php", stores the raw reply in a responseHM file in the same folder, and returns the
        /// path of that file rather than bridator content.
        /// </summary>
        private string SendHotelManagement(string nomefile, string operation)
        {
            // The operation name becomes the page name, so "idcamere" requests hotelmanagementurl
            // followed by "idcamere.php".
            string URL = hotelmanagementurl + operation + ".php";
            XmlDocument D = new XmlDocument();
            D.Load(nomefile);
            var xmlstr = D.InnerXml;

            // ContentLength is set from the UTF-8 byte count, not the character count, so
            // non-ASCII text is measured correctly.
            var data = Encoding.UTF8.GetBytes(xmlstr);

            var req = (HttpWebRequest)WebRequest.Create(URL);
            req.Method = "POST";
            req.ContentType = "application/x-www-form-urlencoded";
            req.ContentLength = data.Length;

            var stream = req.GetRequestStream();
            stream.Write(data, 0, data.Length);
            stream.Close();

            var response = (HttpWebResponse)req.GetResponse();
            var stream1 = response.GetResponseStream();
            var sr = new StreamReader(stream1);
            var strsResponse = sr.ReadToEnd();
            FileInfo f = new FileInfo(nomefile);
            // The reply is written next to the request file, under its own millisecond timestamp.
            string nomefileresponse = f.DirectoryName + "\\responseHM" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            StreamWriter sw = new StreamWriter(nomefileresponse);
            sw.Write(strsResponse);
            sw.Flush();
            sw.Close();
            return nomefileresponse;
        }
        #endregion "HOTEL MANAGEMENT"
        #region "OCTORATE"
        /// <summary>
        /// Fetches the OctoRate room types using the ApiKey property and the hotel code. Each type
        /// then goes through the same dialog and slot mapping as the hotel-management import, with
        /// the Label used as both code and description.
        /// </summary>
        public void RichiediTipologieOctoRate()
        {
            XmlDocument doc = new XmlDocument();
            XmlElement GetAvailability = (XmlElement)doc.AppendChild(doc.CreateElement("GetRoomTypes"));
            addElement(doc, GetAvailability, "ApiKey", ApiKey);
            addElement(doc, GetAvailability, "PropertyId", Parametri.CodiceHotel);
            Varie.RiposizionaDirectory();
            string NomeTelegrammaInviato = PercorsoTelematici + "\\getroomtypes" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            string parametro = NomeTelegrammaInviato + " GetRoomTypes";
            var result = Task.Run(async () => await LibreriaWS.Sender.OctoRateSendRequest(doc.InnerXml, "GetRoomTypes", PercorsoTelematici)).Result;

            XDocument xdoc = XDocument.Parse(result);
            // First throws InvalidOperationException when an element is missing. A reply without
            // RoomTypes, or a RoomType without Id or Label, therefore ends the import with an
            // exception.
            XElement roomtype = getDescendants(xdoc, "RoomTypes").First();
            foreach (var item in getDescendants(roomtype, "RoomType"))
            {
                IdTipologia = Convert.ToInt32(getDescendants(item, "Id").First().Value);
                string desc = getDescendants(item, "Label").First().Value;
                CodiceTipologia = desc;
                DescrizioneTipologia = desc;
                IdTipologiaScelta = null;
                WPFChannelManagerTipologie f = new WPFChannelManagerTipologie(this);
                var ris = f.ShowDialog();
                // A true result records the mapping. A false result leaves before
                // AggiornaConfigurazione. A null result moves on to the next room type.
                if (ris == true)
                {
                    var tipsel = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                    if (tipsel != null)
                    {
                        // Uses the same slot rule as the hotel-management import: fill or keep the
                        // primary slot, otherwise take the first empty extra slot unless one
                        // already holds the id.
                        if (tipsel.IdChannelManager.IsNullOrZero() || tipsel.IdChannelManager == IdTipologia)
                            tipsel.IdChannelManager = IdTipologia;
                        else
                        {
                            if (tipsel.IdChannelManager1 != IdTipologia && tipsel.IdChannelManager2 != IdTipologia && tipsel.IdChannelManager3 != IdTipologia && tipsel.IdChannelManager4 != IdTipologia)
                            {
                                if (tipsel.IdChannelManager1.IsNullOrZero())
                                    tipsel.IdChannelManager1 = IdTipologia;
                                else if (tipsel.IdChannelManager2.IsNullOrZero())
                                    tipsel.IdChannelManager2 = IdTipologia;
                                else if (tipsel.IdChannelManager3.IsNullOrZero())
                                    tipsel.IdChannelManager3 = IdTipologia;
                                else if (tipsel.IdChannelManager4.IsNullOrZero())
                                    tipsel.IdChannelManager4 = IdTipologia;
                            }
                        }
                    }
                }
                else
                    if (ris == false)
                    return;
            }
            AggiornaConfigurazione();
        }
        private void TrasmettiDisponibilitaOctorate(ObservableCollection<Disponibilita> listadispon)
        {
            // ConvertiListaDisponibilita reshapes the collection. Each resulting entry is then
            // sent as its own request, and the per-entry return values are not collected.
            var lstfinale = ConvertiListaDisponibilita(listadispon);
            foreach (Disponibilita dispon in lstfinale)
            {
                TrasmettiDisponibilitaOctorate(dispon);
            }
        }
        /// <summary>
        /// Sends one SetAllocation covering a single day, since StartDate and EndDate are both
        /// dispon.Data. The ApiKey element is filled from Parametri.Utente here, unlike the
        /// room-type request.
        /// </summary>
        private bool TrasmettiDisponibilitaOctorate(Disponibilita dispon)
        {
            XmlDocument doc = new XmlDocument();
            XmlElement UpdateAvail = (XmlElement)doc.AppendChild(doc.CreateElement("SetAllocation"));
            XmlElement auth = (XmlElement)UpdateAvail.AppendChild(doc.CreateElement("Auth"));
            XmlElement ApiKey = (XmlElement)auth.AppendChild(doc.CreateElement("ApiKey"));
            ApiKey.InnerText = this.Parametri.Utente;
            XmlElement PropertyId = (XmlElement)auth.AppendChild(doc.CreateElement("PropertyId"));
            PropertyId.InnerText = this.Parametri.CodiceHotel;
            XmlElement UpdateMethod = (XmlElement)UpdateAvail.AppendChild(doc.CreateElement("UpdateMethod"));
            UpdateMethod.InnerText = "availbb";
            XmlElement DateRange = (XmlElement)UpdateAvail.AppendChild(doc.CreateElement("DateRange"));
            XmlElement StartDate = (XmlElement)DateRange.AppendChild(doc.CreateElement("StartDate"));
            StartDate.InnerText = dispon.Data.ToString("yyyy-MM-dd");
            XmlElement EndDate = (XmlElement)DateRange.AppendChild(doc.CreateElement("EndDate"));
            EndDate.InnerText = dispon.Data.ToString("yyyy-MM-dd");

            XmlElement Allocations = (XmlElement)UpdateAvail.AppendChild(doc.CreateElement("Allocations"));
            XmlElement Allocation = (XmlElement)Allocations.AppendChild(doc.CreateElement("Allocation"));
            XmlElement RoomTypeId = (XmlElement)Allocation.AppendChild(doc.CreateElement("RoomTypeId"));
            // The room type must be present in Parametriinvio.ListaTipologie, or trt is null and
            // the next line throws. Only the primary IdChannelManager is sent, not the extra
            // slots.
            Tipologierisorse trt = Parametriinvio.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse);
            RoomTypeId.InnerText = trt.IdChannelManager.ToString();
            XmlElement Units = (XmlElement)Allocation.AppendChild(doc.CreateElement("Units"));
            int camere = dispon.Residue.ToInt();
            // Negative free rooms are sent as zero, so a residue of -2 becomes "0".
            if (camere < 0) camere = 0;
            Units.InnerText = camere.ToString();
            string xmlsame = PercorsoTelematici + "\\updateavails" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            doc.Save(xmlsame);
            // The request is posted under the operation "UpdateAvailbb", while the body's
            // UpdateMethod says "availbb". The method returns true whatever the reply text holds.
            var result = Task.Run(async () => await LibreriaWS.Sender.OctoRateSendRequest(doc.InnerXml, "UpdateAvailbb", PercorsoTelematici)).Result;
            return true;
        }
        /// <summary>
        /// Requests bookings created between the receive parameters' two dates. Calling .Value
        /// throws if either date is null. The raw reply text is handed to readReservationOctorate.
        /// </summary>
        private void RicezionePrenotazioneOctorate()
        {
            XmlDocument doc = new XmlDocument();
            XmlElement GetBookings = (XmlElement)doc.AppendChild(doc.CreateElement("GetBookings"));
            XmlElement auth = (XmlElement)GetBookings.AppendChild(doc.CreateElement("Auth"));
            XmlElement ApiKey = (XmlElement)auth.AppendChild(doc.CreateElement("ApiKey"));
            ApiKey.InnerText = this.Parametri.Utente;
            XmlElement PropertyId = (XmlElement)auth.AppendChild(doc.CreateElement("PropertyId"));
            PropertyId.InnerText = this.Parametri.CodiceHotel;

            XmlElement CreationStartDate = (XmlElement)GetBookings.AppendChild(doc.CreateElement("CreationStartDate"));
            CreationStartDate.InnerText = Parametriricezione.DataInizio.Value.ToString("yyyy-MM-dd");
            XmlElement CreationEndDate = (XmlElement)GetBookings.AppendChild(doc.CreateElement("CreationEndDate"));
            CreationEndDate.InnerText = Parametriricezione.DataFine.Value.ToString("yyyy-MM-dd");
            string xmlsame = PercorsoTelematici + "\\getbookings" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            // The request is saved under PercorsoTelematici before it is sent, as are the other
            // OctoRate requests.
            doc.Save(xmlsame);
            var result = Task.Run(async () => await LibreriaWS.Sender.OctoRateSendRequest(doc.InnerXml, "GetBookings", PercorsoTelematici)).Result;
            readReservationOctorate(result);
        }
        #endregion "OCTORATE"
    }
}
