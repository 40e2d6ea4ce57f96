/*
 * Handles the OctoRate and ParityRate channel links of the view model. Reservation XML from
 * OctoRate, whether received or loaded from a file, becomes Reservation objects with rooms and
 * per-day price ranges; each one is saved, replaced or deleted through provider, and the
 * provider's messages build up in Resoconto. Going the other way, daily tariffs in Parametriinvio
 * are folded into ranges of equal price and posted to OctoRate one request at a time. For
 * ParityRate, each request is written to a time-stamped XML file under PercorsoTelematici and then
 * sent by SendParityRate. Room and portal lists are matched to local types and agencies through
 * one dialog per item, and AggiornaConfigurazione then stores the mapping.
 */
using ChannelManager.Comunicazione;
using ChannelManager.DataAccess;
using ChannelManager.Model;
using ChannelManager.Model.OctoRate;
using ChannelManager.Utilita;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaWS;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Threading.Tasks;
using System.Xml;
using System.Xml.Linq;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Parses a full OctoRate reservations document and acts on each Booking as soon as it is
        /// built, so bookings earlier in the document are already stored if a later one fails to
        /// parse.
        /// </summary>
        void readReservationOctorate(string reservations)
        {
            XDocument doc = XDocument.Parse(reservations);
            IEnumerable<XElement> bookings = XMLHelper.getExactDescendants(doc, "Bookings");

            foreach (XElement elemento in bookings)
            {
                IEnumerable<XElement> singleBooking = XMLHelper.getDescendants(elemento, "Booking");
                foreach (XElement prenotazione in singleBooking)
                {
                    Reservation reservation = new Reservation();
                    // The type is decided in steps. It starts as new (N), becomes a modification
                    // (M) when a modification date is present, and a cancellation flag overrides
                    // both with C. A cancelled booking that also carries a modification date is
                    // therefore treated as C.
                    reservation.Tipo = "N";
                    string datamodifica = XMLHelper.getDescendantValue(prenotazione, "ResModificationDate");
                    // A null value is taken to mean the element is absent. Any non-null value must
                    // parse as a date, or DateTime.Parse throws and processing stops.
                    if (datamodifica != null)
                    {
                        reservation.ResModificationDate = DateTime.Parse(datamodifica);
                        reservation.Tipo = "M";
                    }
                    if (XMLHelper.getDescendantValue(prenotazione, "IsCancellation")=="true")
                    {
                        reservation.Tipo = "C";
                    }
                    reservation.ResId = XMLHelper.getDescendantValue(prenotazione, "ResId");
                    reservation.BbliverateId = XMLHelper.getDescendantValue(prenotazione, "BbliverateId");
                    // Every booking is assigned to the currently selected structure, whatever
                    // property it came from.
                    reservation.IdStruttura = StrutturaCorrente.Id;
                    reservation.StartDate = DateTime.Parse(XMLHelper.getDescendantValue(prenotazione, "StartDate"));
                    reservation.EndDate = DateTime.Parse(XMLHelper.getDescendantValue(prenotazione, "EndDate"));
                    reservation.ResCreationDate = DateTime.Parse(XMLHelper.getDescendantValue(prenotazione, "ResCreationDate"));
                    // The channel number and name are read only when a Channel element exists.
                    // Otherwise Channel keeps its default value.
                    if (XMLHelper.getDescendantValue(prenotazione, "Channel") != null)
                    {
                        reservation.Channel = int.Parse(XMLHelper.getDescendantValue(prenotazione, "Channel"));
                        reservation.ChannelName = XMLHelper.getDescendantValue(prenotazione, "ChannelName");
                    } 
                    // A Customer object is always created, so code that reads the reservation gets
                    // an empty customer rather than null when the XML has no Customers or Customer
                    // element.
                    reservation.Customer = new ChannelManager.Model.OctoRate.Customer();
                    XElement customers = XMLHelper.getDescendants(prenotazione, "Customers").FirstOrDefault();
                    if (customers != null)
                    {
                        XElement customer= XMLHelper.getDescendants(customers, "Customer").FirstOrDefault();
                        if (customer!=null) {

                            reservation.Customer.CustomerFName = XMLHelper.getDescendantValue(customer, "CustomerFName");
                            reservation.Customer.FirstName = XMLHelper.getDescendantValue(customer, "FirstName");
                            reservation.Customer.LastName = XMLHelper.getDescendantValue(customer, "LastName");
                            reservation.Customer.CardNumber = XMLHelper.getDescendantValue(customer, "CardNumber");
                            reservation.Customer.CardExpiry = XMLHelper.getDescendantValue(customer, "CardExpiry");
                            reservation.Customer.CustomerCity = XMLHelper.getDescendantValue(customer, "CustomerCity");
                            reservation.Customer.CustomerAddress = XMLHelper.getDescendantValue(customer, "CustomerAddress");
                            // The note is stored on the reservation itself, not on the Customer
                            // object.
                            reservation.CustomerNote = XMLHelper.getDescendantValue(customer, "CustomerNote");
                            reservation.Customer.CustomerPhone= XMLHelper.getDescendantValue(customer, "CustomerPhone");
                        }
                    }
                    // Only the first Rooms element is used. Every Room inside it becomes a Room
                    // model entry.
                    XElement room = XMLHelper.getDescendants(prenotazione, "Rooms").FirstOrDefault();
                    reservation.Rooms = new List<ChannelManager.Model.OctoRate.Room>();
                    foreach (XElement roomel in XMLHelper.getDescendants(room, "Room"))
                    {
                        ChannelManager.Model.OctoRate.Room rm = new ChannelManager.Model.OctoRate.Room();
                        rm.StartDate = DateTime.Parse(XMLHelper.getDescendantValue(roomel, "StartDate"));
                        rm.EndDate = DateTime.Parse(XMLHelper.getDescendantValue(roomel, "EndDate"));
                        rm.Pax = int.Parse(XMLHelper.getDescendantValue(roomel, "Pax"));
                        // The dot is swapped for a comma before parsing, so this parse depends on
                        // the current culture reading a comma as the decimal separator. The same
                        // swap is used for the daily prices below.
                        rm.Price = decimal.Parse(XMLHelper.getDescendantValue(roomel, "Price").Replace('.',','));
                        XElement roomtypeids = XMLHelper.getDescendants(roomel, "RoomTypeIds").FirstOrDefault();
                        // Only the first RoomTypeIds element and its RoomTypeId are read. The id
                        // must be numeric, or int.Parse throws.
                        rm.RoomTypeId = int.Parse(XMLHelper.getDescendantValue(roomtypeids, "RoomTypeId"));
                        rm.RoomTypeName = XMLHelper.getDescendantValue(roomtypeids, "RoomTypeName");
                        rm.Units = int.Parse(XMLHelper.getDescendantValue(roomel, "Units"));
                        rm.prices = new List<Price>();
                        // The room is added before bridator prices are filled in. This works because
                        // prices is filled through the same list reference.
                        reservation.Rooms.Add(rm);
                        // precedente holds the last daily price seen. Consecutive days with the
                        // same price are merged into one Price range.
                        decimal? precedente = null;
                        XElement dayprizes = Libreria.XMLHelper.getDescendants(roomel, "DayByDayPrice").FirstOrDefault();
                        if (dayprizes != null) {
                            Price prezzorm = null;
                            IEnumerable<XElement> prizes = XMLHelper.getDescendants(dayprizes, "price");
                            if (prizes != null && prizes.Count() != 0)
                            {
                                foreach (XElement prize in prizes)
                                {
                                    decimal? prezzo = null;
                                    // The price comes from the element text when it has any, and
                                    // otherwise from the net_inclusive_amt attribute.
                                    if (!string.IsNullOrEmpty(prize.Value))
                                        prezzo = decimal.Parse(prize.Value.Replace('.', ','));
                                    else
                                        prezzo = decimal.Parse(XMLHelper.getAttributeValue(prize, "net_inclusive_amt").Replace('.', ','));

                                    // precedente starts as null, so the first day always opens a
                                    // range. Example: prices 100, 100, 120 on days 1 to 3 give two
                                    // ranges, day 1 to 2 at 100 and day 3 to 3 at 120.
                                    if (!(prezzo == precedente))
                                    {
                                        precedente = prezzo;
                                        prezzorm = new ChannelManager.Model.OctoRate.Price()
                                        {
                                            rateid = int.Parse(XMLHelper.GetAttributeValue(prize, "rate_id")),
                                            startdate = DateTime.Parse(XMLHelper.GetAttributeValue(prize, "date")),
                                            price = prezzo
                                        };
                                        rm.prices.Add(prezzorm);
                                    }
                                    // Every day moves the end date of the open range forward, so
                                    // each range ends on the last day that had its price.
                                    prezzorm.enddate = DateTime.Parse(XMLHelper.GetAttributeValue(prize, "date"));
                                }
                            }
                        }
                        else
                        {
                            // Without a day-by-day breakdown, the room total is spread evenly
                            // across the nights. If the end date equals the start date, days is 0
                            // and the division below throws DivideByZeroException.
                            int days = rm.EndDate.Subtract(rm.StartDate).Days;
                            // The range ends the day before EndDate, so it covers nights rather
                            // than the departure day.
                            Price prezzorm = new ChannelManager.Model.OctoRate.Price()
                            {
                                startdate=rm.StartDate,
                                enddate=rm.EndDate.AddDays(-1),
                            };
                            // Unless the room type name contains FIT, 23% of the price, rounded to
                            // 2 decimals, is taken off the room price itself. Example: 123.00
                            // becomes 123.00 - 28.29 = 94.71, and over 3 nights that gives a daily
                            // price of 94.71 / 3.
                            if (!rm.RoomTypeName.Contains("FIT"))
                                rm.Price = rm.Price - Libreria.FunzioniNumeriche.Arrotonda(rm.Price * 0.23M, 2);
                            prezzorm.price = rm.Price / days;
                            rm.prices.Add(prezzorm);
                        }
                    }
                    
                    string risultato = string.Empty;
                    // For M, the stored booking is deleted first and the new version is saved only
                    // if the delete succeeded. This stops a modification from leaving two copies
                    // behind. For C, only the delete is done. The provider's messages are appended
                    // to Resoconto in every case.
                    switch (reservation.Tipo) {
                        case "N":
                            Resoconto+= provider.SalvaPrenotazioneOctorate(reservation);
                            break;
                        case "M":
                            bool cancellata= provider.CancellaPrenotazioneOctorRate(reservation.ResId, out risultato);
                            Resoconto+= risultato;
                            if (cancellata) {
                                Resoconto+= provider.SalvaPrenotazioneOctorate(reservation);
                            }
                            break;
                        case "C":
                            provider.CancellaPrenotazioneOctorRate(reservation.ResId, out risultato);
                            Resoconto += risultato;
                            break;
                    }
                }
            }
        }
        /// <summary>
        /// Turns the daily prices of every selected price list and every room type that has a
        /// channel id into ranges of equal price, then sends one OctoRate request per range.
        /// </summary>
        public void TrasmettiPrezziOctoRate()
        {
            // tr always refers to the range currently open. Its end date is moved forward while
            // the price stays the same.
            var send = new ObservableCollection<RateTigerRate>();
            var tr = new RateTigerRate();
            foreach (var listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
            {
                foreach (var tipologia in Parametri.ListaTipologie.Where(x => x.IdChannelManager.HasValue))
                {
                    // valoream is reset for each price list and room type, and it starts at 0. A
                    // range is opened only when a tariff differs from the previous value. Example:
                    // 80, 80, 90 on days 1 to 3 give one range from day 1 to 2 at 80 and one from
                    // day 3 to 3 at 90.
                    decimal valoream = 0;
                    for (DateTime giorno = Parametriinvio.DataInizio; giorno <= Parametriinvio.DataFine; giorno = giorno.AddDays(1))
                    {
                        // Tariffs are matched by day, room type and price list. Different bed
                        // counts on the same day all go through the same comparison with valoream.
                        var tariffe = Parametriinvio.ListaPrezzi.Where(x => x.Data == giorno && x.IdTipologieRisorse == tipologia.Id && x.IdCtrHotelPrezzi == listino.Id);
                        foreach (var tariffa in tariffe)
                        {
                            if (tariffa.Valore != valoream)
                            {
                                tr = new RateTigerRate();
                                tr.DataInizio = giorno;
                                tr.Listino = listino.Descrizione;
                                tr.Tipologia = tipologia.IdChannelManager.Value.ToString();
                                tr.Prezzo = tariffa.Valore;
                                // The bed count is cast to short, so values outside the short
                                // range wrap around.
                                tr.NumeroLetti = (short)tariffa.NumeroLetti;
                                valoream = tariffa.Valore;
                                send.Add(tr);
                            }
                            tr.DataFine = giorno;
                        }
                    }
                }
            }
            // Each range is sent as bridator own SetAllocation request. The call blocks until the
            // response arrives, and the response is not inspected.
            foreach (var elemento in send)
            {
                var xml = new XmlDocument();
                var root = (XmlElement)xml.AppendChild(xml.CreateElement("SetAllocation"));
                var auth = (XmlElement)root.AppendChild(xml.CreateElement("Auth"));
                var apikey = (XmlElement)auth.AppendChild(xml.CreateElement("ApiKey"));
                // The user name is sent as the API key and the hotel code as the property id.
                apikey.InnerText = Parametri.Utente;
                var propertykey = (XmlElement)auth.AppendChild(xml.CreateElement("PropertyId"));
                propertykey.InnerText = Parametri.CodiceHotel;
                var metodo = (XmlElement)root.AppendChild(xml.CreateElement("UpdateMethod"));
                metodo.InnerText = "availbb";
                var datarange = (XmlElement)root.AppendChild(xml.CreateElement("DateRange"));
                var startdate = (XmlElement)datarange.AppendChild(xml.CreateElement("StartDate"));
                startdate.InnerText = elemento.DataInizio.ToString("yyyy-MM-dd");
                var enddate = (XmlElement)datarange.AppendChild(xml.CreateElement("EndDate"));
                enddate.InnerText = elemento.DataFine.ToString("yyyy-MM-dd");
                var allocations = (XmlElement)root.AppendChild(xml.CreateElement("Allocations"));
                var allocation = (XmlElement)allocations.AppendChild(xml.CreateElement("Allocation"));
                var roomtype = (XmlElement)allocation.AppendChild(xml.CreateElement("RoomTypeId"));
                roomtype.InnerText = elemento.Tipologia;
                var price = (XmlElement)allocation.AppendChild(xml.CreateElement("Price"));
                // The price is written with ToString under the current culture. The date range is
                // written in yyyy-MM-dd format.
                price.InnerText = elemento.Prezzo.ToString();
                // Task.Run(...).Result blocks the calling thread. A failure in the send comes back
                // as an AggregateException.
                var risultato = Task.Run(async () => await Sender.OctoRateSendRequest(xml.InnerXml, "UpdateAvailbb", PercorsoTelematici)).Result;
            }
        }
        /// <summary>
        /// Loads reservations saved to a file and runs them through the same path as received ones.
        /// The XDocument is turned back into text first, because readReservationOctorate takes a
        /// string.
        /// </summary>
        public void CaricaManualeOctoRate(string nomefile)
        {
            XDocument doc = XDocument.Load(nomefile);
            readReservationOctorate(doc.ToString());
        }
        /// <summary>
        /// Builds the root Request element that every ParityRate call shares, with the API key and
        /// the user name and password from the parameters as attributes. Callers add the operation
        /// element inside it.
        /// </summary>
        XElement createRequestParityRate()
        {
            return new XElement("Request",
                new XAttribute("apikey", "YOUR_PARITYRATE_API_KEY"),
                new XAttribute("userName", Parametri.Utente),
                new XAttribute("password", parametri.Password)
                );
        }
        public void RichiediTipologieParityRate()
        {
            // The millisecond timestamp gives each request its own file name in
            // PercorsoTelematici.
            string tempfile = PercorsoTelematici + "\\prgetrooms" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            XDocument doc = new XDocument();
            XElement request = createRequestParityRate();
            doc.Add(request);
            XElement opens = new XElement("getRooms", new XAttribute("hotelId", Parametri.CodiceHotel));
            request.Add(opens);
            doc.Save(tempfile);
            string risultato = SendParityRate(tempfile, "getRooms");
            XDocument docrisultato = XDocument.Parse(risultato);
            IEnumerable<XElement> rooms = Libreria.XMLHelper.getExactDescendants(docrisultato, "room");
            foreach (XElement room in rooms)
            {
                // The id and description attributes must both be present. If one is missing,
                // FirstOrDefault returns null and .Value throws.
                IdTipologia = Convert.ToInt32(room.Attributes().FirstOrDefault(x => x.Name == "id").Value);
                string descrizione = room.Attributes().FirstOrDefault(x => x.Name == "description").Value;
                DescrizioneTipologia = descrizione;
                // The choice is cleared before each dialog, so a dialog closed without a selection
                // cannot reuse the previous room's type.
                IdTipologiaScelta = null;
                WPFChannelManagerTipologie finestra = new WPFChannelManagerTipologie(this);
                // A true result stores the mapping. A false result leaves the method at once,
                // without calling AggiornaConfigurazione, so mappings made for earlier rooms are
                // not saved here. A null result moves on to the next room.
                bool? risp = finestra.ShowDialog();
                if (risp == true)
                {
                    Tipologierisorse tipologia = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                    if (tipologia != null) {
                        // A local type has five channel id slots. The main slot is filled if it is
                        // empty or already holds this id. Otherwise the id goes into the first
                        // empty slot from 1 to 4, unless some slot already holds it. When all five
                        // slots are full, the id is not stored.
                        if (FunzioniNumeriche.IsNullOrZero(tipologia.IdChannelManager) || tipologia.IdChannelManager == IdTipologia)
                            tipologia.IdChannelManager = IdTipologia;
                        else if (tipologia.IdChannelManager != IdTipologia && tipologia.IdChannelManager1 != IdTipologia && tipologia.IdChannelManager2 != IdTipologia && tipologia.IdChannelManager3 != IdTipologia && tipologia.IdChannelManager4 != IdTipologia)
                        {
                            if (FunzioniNumeriche.IsNullOrZero(tipologia.IdChannelManager1))
                                tipologia.IdChannelManager1 = IdTipologia;
                            else if (FunzioniNumeriche.IsNullOrZero(tipologia.IdChannelManager2))
                                tipologia.IdChannelManager2 = IdTipologia;
                            else if (FunzioniNumeriche.IsNullOrZero(tipologia.IdChannelManager3))
                                tipologia.IdChannelManager3 = IdTipologia;
                            else if (FunzioniNumeriche.IsNullOrZero(tipologia.IdChannelManager4))
                                tipologia.IdChannelManager4 = IdTipologia;
                        }
                    }
                }
                else if (risp == false)
                    return;
            }
            AggiornaConfigurazione();
        }
        /// <summary>
        /// Works the same way as RichiediTipologieParityRate, but for ParityRate portals. Each
        /// portal id is stored on the Clifor the user picks. IdTipologia and DescrizioneTipologia
        /// carry the portal to the dialog.
        /// </summary>
        public void RichiediAgenzieParityRate()
        {
            string tempfile = PercorsoTelematici + "\\getportals" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            XDocument doc = new XDocument();
            XElement request = createRequestParityRate();
            doc.Add(request);
            XElement opens = new XElement("getPortals", new XAttribute("hotelId", Parametri.CodiceHotel));
            request.Add(opens);
            doc.Save(tempfile);
            string risultato = SendParityRate(tempfile, "getPortals");
            XDocument docrisultato = XDocument.Parse(risultato);
            IEnumerable<XElement> portals = Libreria.XMLHelper.getExactDescendants(docrisultato, "portal");
            foreach (XElement portal in portals)
            {
                IdTipologia = Convert.ToInt32(portal.Attributes().FirstOrDefault(x => x.Name == "id").Value);
                string descrizione = portal.Attributes().FirstOrDefault(x => x.Name == "description").Value;
                DescrizioneTipologia = descrizione;
                WPFChannelManagerAgenzie finestra = new WPFChannelManagerAgenzie(this);
                bool? risp = finestra.ShowDialog();
                if (risp == true)
                {
                    Clifor agenzia = Parametri.ListaClifor.FirstOrDefault(x => x.Id == IdAgenziaScelta);
                    // An agency keeps a single channel id, so mapping it again replaces the
                    // earlier portal id.
                    if (agenzia != null)
                        agenzia.IdChannelManager = IdTipologia;
                }
                else if (risp == false)
                    return;
            }
            AggiornaConfigurazione();
        }
        /// <summary>
        /// Reads the request back from the file just written and sends its XML synchronously. The
        /// raw response text is returned for the caller to parse.
        /// </summary>
        string SendParityRate(string nomefile, string operation)
        {
            XmlDocument doc = new XmlDocument();
            doc.Load(nomefile);
            string risultato = Task.Run(async () => await Sender.ParityRateSendRequest(doc.InnerXml, operation, PercorsoTelematici)).Result;
            return risultato;
        }
        /// <summary>
        /// Sends availability with one modify request per room type. The returned value reflects
        /// only the response to the last request sent, and it is false when dispon is empty.
        /// </summary>
        bool TrasmettiDisponibilitaParityRate(ObservableCollection<Disponibilita> dispon)
        {
            bool ok = false;
            var tipologie = dispon.Select(x => x.IdTipologieRisorse).Distinct();
            foreach (int idtip in tipologie)
            {
                string tempfile = PercorsoTelematici + "\\updatedataPR" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
                XDocument doc = new XDocument();
                XElement request = createRequestParityRate();
                doc.Add(request);
                List<Disponibilita> ds = new List<Disponibilita>();
                XElement modify = new XElement("modify", new XAttribute("hotelId", Parametri.CodiceHotel));
                // The modify element always covers the whole range in Parametriinvio, even when
                // dispon holds fewer days.
                XAttribute startdateattr = new XAttribute("startDate", Parametriinvio.DataInizio.ToString("yyyy-MM-dd"));
                XAttribute enddateattr = new XAttribute("endDate", Parametriinvio.DataFine.ToString("yyyy-MM-dd"));
                modify.Add(startdateattr);
                modify.Add(enddateattr);
                foreach (Disponibilita disp in dispon.Where(x => x.IdTipologieRisorse == idtip))
                {
                    XElement availability = new XElement("availability",
                    new XAttribute("day", disp.Data.ToString("yyyy-MM-dd")));
                    Tipologierisorse tipologia = Parametriinvio.ListaTipologie.FirstOrDefault(x => x.Id == idtip);
                    // A day is skipped when its room type is unknown or has no channel id. The
                    // availability element built above is then discarded.
                    if (tipologia == null || tipologia.IdChannelManager == null)
                        continue;
                    // Room types whose channel id is 143590 or 143591 are left out when
                    // InfoGlobali.LicenzaUso is 641.
                    if (tipologia.IdChannelManager == 143590 || tipologia.IdChannelManager == 143591)
                    {
                        if (InfoGlobali.LicenzaUso == "641")
                            continue;
                    }
                    XAttribute roomattr = new XAttribute("roomId", tipologia.IdChannelManager.ToString());
                    // A negative or zero residue is sent as quantity 0.
                    XAttribute quantityattr = new XAttribute("quantity", disp.Residue > 0 ? disp.Residue.ToString() : "0");
                    availability.Add(roomattr);
                    availability.Add(quantityattr);
                    modify.Add(availability);
                }
                request.Add(modify);
                doc.Save(tempfile);
                string risultato = SendParityRate(tempfile, "modify");
                XDocument docrisultato = XDocument.Parse(risultato);
                // The request counts as successful when an ok element appears anywhere in the
                // response.
                XElement openel = Libreria.XMLHelper.getDescendants(docrisultato, "ok").FirstOrDefault();
                ok = openel != null;
            }
            return ok;
        }
        /// <summary>
        /// Folds the daily prices of the selected price lists into ranges of equal price, tracked
        /// separately for each bed count and translated to channel codes through provider.
        /// </summary>
        bool TrasmettiPrezziParityRate()
        {
            var send = new ObservableCollection<RateTigerRate>();
            Dictionary<int,decimal?> valoream;
            RateTigerRate tr = new RateTigerRate();
            foreach (var listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
            {
                foreach (var tipologia in Parametri.ListaTipologie)
                {
                    // valoream maps a bed count to the last price seen for it, and it is reset for
                    // each price list and room type.
                    valoream=new Dictionary<int, decimal?>();
                    decimal? val = null;
                    for (DateTime giorno = Parametriinvio.DataInizio; giorno <= Parametriinvio.DataFine; giorno = giorno.AddDays(1))
                    {
                        var tariffe = Parametriinvio.ListaPrezzi.Where(x => x.Data == giorno && x.IdTipologieRisorse == tipologia.Id && x.IdCtrHotelPrezzi == listino.Id);
                        foreach (var tariffa in tariffe)
                        {
                            // When the bed count has not been seen yet, TryGetValue leaves val
                            // null. The first price is stored, and because val is null the
                            // comparison below still opens a range.
                            valoream.TryGetValue(tariffa.NumeroLetti, out val);
                            if (!val.HasValue)
                            {
                                valoream.Add(tariffa.NumeroLetti, tariffa.Valore);
                            }
                            if (tariffa.Valore != val)
                            {
                                tr = new RateTigerRate();
                                tr.DataInizio = giorno;
                                tr.Listino = provider.GetCodiceChannelBBListino(listino.Id);
                                tr.Tipologia = provider.GetCodiceChannelBB(tariffa.IdTipologieRisorse);
                                tr.Prezzo = tariffa.Valore;
                                tr.NumeroLetti = (short)tariffa.NumeroLetti;
                                // The new price is recorded for this bed count, so a range opens
                                // only when the price for the same bed count changes.
                                valoream[tariffa.NumeroLetti] = tariffa.Valore;
                                send.Add(tr);
                            }
                            // The end date is moved on the range created most recently, which may
                            // belong to another bed count when one day has tariffs for several bed
                            // counts.
                            tr.DataFine = giorno;
                        }
                    }
                }
            }
            return true;
        }
    }
}
