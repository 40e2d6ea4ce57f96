/*
 * Part of the view model that exchanges prices, availability and bookings with two external
 * channels. In the first region, outgoing requests are XML built around the root element from
 * createRequestParityRate, saved under PercorsoTelematici with a millisecond timestamp, and passed
 * by path to SendParityRate. Downloaded replies and files loaded by hand both go through
 * readParityRateReservation, which turns each reservation into a Reservation, has provider save or
 * cancel it, and returns the text stored in Resoconto. In the second region, price rows from
 * Parametriinvio.ListaPrezzi are merged into RateTigerRate date ranges, written as a SOAP text
 * file and reloaded for InviaRateTiger. Parametriinvio, Parametri and swnuoveoperazioni are shared
 * state used throughout.
 */
using ChannelManager.Configurazioni;
using ChannelManager.DataAccess;
using ChannelManager.Dto.RateTiger.AvailabilityDto;
using ChannelManager.Dto.RateTiger.ChannelListDto;
using ChannelManager.Dto.RateTiger.DeleteBookingDto;
using ChannelManager.Dto.RateTiger.RateDto;
using ChannelManager.Dto.RateTiger.ValueAddedServicesDto;
using ChannelManager.Model;
using ChannelManager.Model.ParityRate;
using Libreria;
using MantDocumenti.VVModel;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Windows.Forms;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Xml;


namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        #region ParityRate --------------------------------------------------------------------------

        //Invio Disponibilità e Prezzi
        private bool InvioParametriParityRate()
        {
            //INVIO TRAMITE WEB SERVICE
            String percorsofile = this.PercorsoTelematici + @"\updatedataPR" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";

            bool ret = true;
            XDocument xrequest = new XDocument();
            XElement e = createRequestParityRate();
            xrequest.Add(e);
            // The modify element carries the whole send range, and its children are filled in
            // below. It is attached to the root only after every day has been processed.
            XElement modifyelem = new XElement("modify", new XAttribute("hotelId", Parametri.CodiceHotel));
            var dataattr = new XAttribute("startDate", Parametriinvio.DataInizio.ToString("yyyy-MM-dd"));
            var dataattrfine = new XAttribute("endDate", Parametriinvio.DataFine.ToString("yyyy-MM-dd"));
            modifyelem.Add(dataattr); modifyelem.Add(dataattrfine);
            // With no selected room type, the modify element is still sent, holding only the hotel
            // and the dates.
            if (Parametriinvio.ListaTipologie.Where(x => x.Selezione).Count() > 0)
            {
                foreach (var tip in Parametriinvio.ListaTipologie.Where(x => x.Selezione))
                {
                    //Invio sempre le disponibilita se sono state chieste
                    for (DateTime gg = Parametriinvio.DataInizio; gg <= Parametriinvio.DataFine; gg = gg.AddDays(1))
                    {
                        // Quantity is looked up for each day against ListinoDisponibilita, not
                        // against the selected price lists. A 3-day range with 2 selected types
                        // yields 6 availability elements.
                        int nroom = provider.CaricaCamereContratto(Parametriinvio.ListinoDisponibilita.Id, tip.Id, gg);
                        var availabilityelem = new XElement("availability", new XAttribute("day", gg.ToString("yyyy-MM-dd")));
                        var attr1 = new XAttribute("roomID", tip.IdChannelManager.ToString());
                        var attr2 = new XAttribute("quantity", nroom.ToString());
                        availabilityelem.Add(attr1);
                        availabilityelem.Add(attr2);
                        foreach (var listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
                        {
                            // Each price found for a day and room type becomes bridator own rate
                            // element, so one price list can appear more than once under the same
                            // day.
                            foreach (var prezzo in provider.CaricaprezziListino(listino.Id, tip.Id, gg))
                            {
                                // Currency and minimumStay are fixed values, and only rateId and
                                // price vary between rate elements.
                                XElement rateelem = new XElement("rate", new XAttribute("rateId", listino.IdChannelManager));
                                rateelem.Add(new XAttribute("currency", "EUR"));
                                rateelem.Add(new XAttribute("price", prezzo.Prezzo1));
                                rateelem.Add(new XAttribute("minimumStay", "1"));
                                availabilityelem.Add(rateelem);
                            }
                        }
                        modifyelem.Add(availabilityelem);
                    }
                }
            }
            e.Add(modifyelem);
            // The request is saved before sending because SendParityRate receives the file path,
            // not the document.
            xrequest.Save(percorsofile);
            //invio il file
            string result = SendParityRate(percorsofile, "modify");
            // The response is parsed only to check that it is well-formed XML; bridator content is not
            // read and the method returns true whenever parsing succeeds.
            XDocument xresult = XDocument.Parse(result);
            return ret;
        }

        /// <summary>
        /// Builds a reservations request, sends it with the getReservations action, and passes the
        /// reply to readParityRateReservation, whose summary becomes Resoconto.
        /// </summary>
        public void RicezionePrenotazioneParityRate()
        {
            String percorsofile = this.PercorsoTelematici + @"\prpull" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";

            XDocument xrequest = new XDocument();
            XElement e = createRequestParityRate();
            xrequest.Add(e);
            XElement modifyelem = new XElement("reservations", new XAttribute("hotelId", Parametri.CodiceHotel));
            XAttribute dlattr = null;
            // Dates are sent only when both ends are set, together with useDLM false. If either
            // end is missing, no dates are sent and useDLM is true.
            if (Parametriricezione.DataInizio.HasValue && Parametriricezione.DataFine.HasValue)
            {
                dlattr = new XAttribute("useDLM", "false");
                modifyelem.Add(new XAttribute("startDate", Parametriricezione.DataInizio.Value.ToString("yyyy-MM-dd")));
                modifyelem.Add(new XAttribute("endDate", Parametriricezione.DataFine.Value.ToString("yyyy-MM-dd")));
            }
            else
            {
                dlattr = new XAttribute("useDLM", "true");
            }
            modifyelem.Add(dlattr);
            //Periodo Dati
            e.Add(modifyelem);
            //Salvo file di Request
            xrequest.Save(percorsofile);
            //Invio Richiesta
            string result = SendParityRate(percorsofile, "getReservations");
            // XDocument.Parse throws on a reply that is not well-formed XML, so in that case the
            // assignment below is not reached and Resoconto keeps its previous value.
            XDocument xresult = XDocument.Parse(result);
            Resoconto = readParityRateReservation(xresult);
        }

        public void CaricaManualeParityRate(String nomefile)
        {
            // A file imported by hand goes through the same processing as a downloaded response,
            // so bridator bookings are saved or cancelled in the same way.
            XDocument xresult = XDocument.Load(nomefile);
            Resoconto = readParityRateReservation(xresult);
        }

        /// <summary>
        /// For every reservation element, builds a Reservation with merged rooms, discounts and
        /// daily prices, then saves or cancels it through provider according to its status. The
        /// returned text joins the messages provider gives back.
        /// </summary>
        private string readParityRateReservation(XDocument respfile)
        {
            StringBuilder risultato = new StringBuilder();
            var reservations = getDescendants(respfile, "reservation");
            foreach (var res in reservations)
            {
                // Reservation elements with no checkin are skipped before any other attribute is
                // parsed.
                if (string.IsNullOrEmpty(getAttributeValue(res, "checkin"))) continue;
                Reservation reservation = new Reservation();
                reservation.Id = getAttributeValue(res, "id");
                string idportale = getAttributeValue(res, "portalId");
                // Under licence "1086", portal id "r1" is rewritten to "1" so that int.Parse
                // accepts it. Any other non-numeric portalId makes int.Parse throw, which stops
                // the whole loop.
                if( InfoGlobali.LicenzaUso=="1086" && idportale=="r1")
                    idportale = "1";                
                reservation.PortalId = int.Parse(idportale);
                reservation.Checkin = DateTime.Parse(getAttributeValue(res, "checkin"));
                reservation.Checkout = DateTime.Parse(getAttributeValue(res, "checkout"));
                reservation.FirstName = getAttributeValue(res, "firstName");
                reservation.LastName = getAttributeValue(res, "lastName");
                reservation.NRooms = int.Parse(getAttributeValue(res, "rooms"));
                reservation.Persons = int.Parse(getAttributeValue(res, "persons"));
                reservation.City = getAttributeValue(res, "city");
                reservation.Email = getAttributeValue(res, "email");
                reservation.Country = getAttributeValue(res, "country");
                reservation.Telephone = getAttributeValue(res, "telephone");
                reservation.Address = getAttributeValue(res, "address"); ;
                reservation.ZipCode = getAttributeValue(res, "zipCode");
                reservation.Creation_date = DateTime.Parse(getAttributeValue(res, "creation_date"));
                reservation.Notes = getAttributeValue(res, "notes");
                reservation.Status = getAttributeValue(res, "status");
                // The dot is replaced by a comma before decimal.Parse, so the text is read with a
                // comma as decimal separator: "120.50" is parsed as "120,50".
                reservation.Price = decimal.Parse(getAttributeValue(res, "price").Replace('.', ','));
                // Only the first ccData element under the reservation is read. When there is none,
                // CcData stays unset.
                XElement cc = getDescendants(res, "ccData").FirstOrDefault();
                if (cc != null)
                {
                    reservation.CcData = new CCData();
                    reservation.CcData.CcCode = getAttributeValue(cc, "ccCode");
                    reservation.CcData.CcExpireDate = getAttributeValue(cc, "ccExpireDate");
                    reservation.CcData.CcHolder = getAttributeValue(cc, "ccHolder");
                    reservation.CcData.CcNumber = getAttributeValue(cc, "ccNumber");
                    reservation.VirtualCreditCardBalance = getAttributeValue(cc, "vccCurrentBalance");
                }
                reservation.Rooms = new List<Room>();
                var rooms = getDescendants(res, "room");
                foreach (var room in rooms)
                {
                    string status = getAttributeValue(room, "status");
                    if (status == "7") continue; //se cancellata non prendo la camera
                    string idtipol = getAttributeValue(room, "id");
                    DateTime checkin = DateTime.Parse(getAttributeValue(room, "checkin"));
                    DateTime checkout = DateTime.Parse(getAttributeValue(room, "checkout"));
                    // Room elements with the same id, checkin and checkout are merged into one
                    // Room. The first element supplies description, rate and price, and later ones
                    // only add their adults, children and quantity. Two "DBL" elements for the
                    // same dates, each with quantity 1, give one Room with Quantity 2.
                    Room newroom = reservation.Rooms.FirstOrDefault(x => x.Id == idtipol && x.Checkin==checkin && x.Checkout==checkout);
                    if (newroom == null)
                    {
                        newroom = new Room();
                        newroom.Id = idtipol;
                        newroom.Description = getAttributeValue(room, "description");
                        newroom.Checkin = checkin;
                        newroom.Checkout = checkout;
                        newroom.RateId = getAttributeValue(room, "rateId");
                        newroom.Adults = int.Parse(getAttributeValue(room, "adults"));
                        newroom.Children = int.Parse(getAttributeValue(room, "children"));
                        newroom.Quantity = int.Parse(getAttributeValue(room, "quantity"));
                        newroom.Price = decimal.Parse(getAttributeValue(room, "price").Replace('.', ','));
                        reservation.Rooms.Add(newroom);
                    }
                    else
                    {
                        newroom.Adults += int.Parse(getAttributeValue(room, "adults"));
                        newroom.Children += int.Parse(getAttributeValue(room, "children"));
                        newroom.Quantity += int.Parse(getAttributeValue(room, "quantity"));
                    }
                }
                //Calcolo Sconti
                reservation.DayPrice = new List<DayPrice>();
                bool hasDayPrice = false;
                // somma holds only the current supplement's negated price: it is reassigned on
                // each pass, not accumulated.
                decimal? somma = null;
                foreach (var supplement in getDescendants(res, "supplement"))
                {
                    // Except under licence "1086", cleaning fees are stored as ImpPulizia instead
                    // of a discount. A zero fee leaves ImpPulizia untouched, and a later nonzero
                    // fee overwrites an earlier one. Under licence "1086" they fall through and
                    // are treated as discounts.
                    if (getAttributeValue(supplement, "supplementId") == "ota_cleaning_fees" && InfoGlobali.LicenzaUso != "1086")
                    {
                        decimal pulizie = decimal.Parse(getAttributeValue(supplement, "price").Replace('.', ','));                        
                        if( pulizie == 0)
                            continue;
                        reservation.ImpPulizia = pulizie;
                        continue;
                    }
                    //le trasformo in negative
                    somma = decimal.Parse(getAttributeValue(supplement, "price").Replace('.', ',')) * (-1);
                    string roomid = getAttributeValue(supplement, "roomId");
                    // The discount goes to the first Room with that id. A supplement whose roomId
                    // matches no kept room, or whose room has price 0, is dropped.
                    var v1 = reservation.Rooms.FirstOrDefault(x => x.Id == roomid);
                    if (v1 != null)
                    {
                        if (v1.Price == 0) continue;
                        v1.ImpSconto = FunzioniNumeriche.AggiungiValore(v1.ImpSconto, somma);
                        // The percentage is the accumulated discount divided by the room price,
                        // passed to Arrotonda with 2, multiplied by 100 and then divided by
                        // Quantity. For example, ImpSconto -20 on Price 100 with Quantity 2 gives
                        // -0.2, then -20, then -10.
                        v1.PercSconto = FunzioniNumeriche.Arrotonda(v1.ImpSconto.Value / v1.Price, 2) * 100;
                        v1.PercSconto = v1.PercSconto / v1.Quantity;
                    }                    
                }
                //Inserisco il prezzo giornaliero per ogni camera
                foreach (var supplement in getDescendants(res, "dayPrice"))
                {
                    hasDayPrice = true;
                    DateTime day = DateTime.Parse(getAttributeValue(supplement, "day"));
                    string roomid = getAttributeValue(supplement, "roomId");
                    // Only the first dayPrice for each room id and day is kept, and later
                    // duplicates are ignored.
                    DayPrice newdaysupp = reservation.DayPrice.FirstOrDefault(x => x.RoomId == roomid && x.Day == day);
                    if (newdaysupp == null)
                    {
                        newdaysupp = new DayPrice();
                        newdaysupp.Day = day;
                        newdaysupp.RoomId = roomid;
                        newdaysupp.Price = decimal.Parse(getAttributeValue(supplement, "price").Replace('.', ','));
                        reservation.DayPrice.Add(newdaysupp);
                    }
                }
                //Se non ci sono giornalieri metto il prezzo di room come giornaliero
                if (!hasDayPrice)
                {
                    // This loop walks the raw room elements, not the merged Rooms list. Each
                    // element, including status 7 ones skipped above, gives its own entry with Day
                    // null and its own price.
                    foreach (var newroom in rooms)
                    {
                        DayPrice dayPrice = new DayPrice();
                        dayPrice.Day = null;
                        dayPrice.RoomId = getAttributeValue(newroom, "id");
                        dayPrice.Price = decimal.Parse(getAttributeValue(newroom, "price").Replace('.', ','));
                        reservation.DayPrice.Add(dayPrice);
                    }
                }

                // Status "4" saves the booking, "7" cancels it, and "8" cancels any existing copy
                // and then saves again. Any other status leaves the reservation neither saved nor
                // cancelled, and it adds nothing to the result.
                switch (reservation.Status)
                {
                    case "4"://inserisco
                        // swnuoveoperazioni is passed by ref to every provider call, so provider
                        // can update the shared value.
                        risultato.Append(provider.SalvaPrenotazioneParityRate(reservation, StrutturaCorrente.Id, ref swnuoveoperazioni) + Environment.NewLine);
                        break;
                    case "7":
                        string rinotecnico;
                        provider.CancellaPrenotazioneParityRate(reservation, out rinotecnico, ref swnuoveoperazioni);
                        risultato.Append(rinotecnico);
                        break;
                    case "8":
                        // The cancel message is appended only when provider returns true, but the
                        // save runs either way.
                        bool swcanc = provider.CancellaPrenotazioneParityRate(reservation, out rinotecnico, ref swnuoveoperazioni); // se c'è la cancello
                        if (swcanc) risultato.Append(rinotecnico);
                        risultato.Append(provider.SalvaPrenotazioneParityRate(reservation, StrutturaCorrente.Id, ref swnuoveoperazioni) + Environment.NewLine);
                        break;
                }
            }

            return risultato.ToString();
        }

        #endregion ----------------------------------------------------------------------------------

        #region RateTiger

        /// <summary>
        /// PropertyChanged is raised on every set, even when the value is unchanged.
        /// </summary>
        public Disponibilita BookingRules
        {
            get
            {
                return bookingrules;
            }
            set
            {
                this.bookingrules = value;
                OnPropertyChanged("BookingRules");
            }
        }

        /// <summary>
        /// Trasmissione Prezzi e Disponibilità
        /// </summary>
        private void TrasmettiPrezziRateTiger()
        {

            // Consecutive days with the same price are merged into one RateTigerRate per price
            // list, room type and NumeroLetti. Prices 100, 100, 120 on days 1 to 3 give one rate
            // from day 1 to day 2 at 100 and one for day 3 at 120.
            ObservableCollection<RateTigerRate> rates = new ObservableCollection<RateTigerRate>();
            Dictionary<int, decimal?> lastprice;
            RateTigerRate lastrate = new RateTigerRate();
            foreach (var listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
            {
                // Every room type in Parametri is sent, not only the types selected in
                // Parametriinvio.
                foreach (var tipologia in Parametri.ListaTipologie)
                {
                    // lastprice is reset for each type, so each price list and type starts a new
                    // rate on its first non-null price.
                    lastprice = new Dictionary<int, decimal?>();
                    for (DateTime giorno = Parametriinvio.DataInizio; giorno <= Parametriinvio.DataFine; giorno = giorno.AddDays(1))
                    {
                        foreach (var tar in Parametriinvio.ListaPrezzi.Where(x => x.Data == giorno && x.IdTipologieRisorse == tipologia.Id && x.IdCtrHotelPrezzi == listino.Id))
                        {
                            decimal? lastprice_s;
                            // TryGetValue leaves lastprice_s null for a bed count not seen yet.
                            // The first price is then stored and, being non-null, differs from
                            // null, so a new rate is opened.
                            lastprice.TryGetValue(tar.NumeroLetti, out lastprice_s);
                            if (lastprice_s == null)
                            {
                                lastprice.Add(tar.NumeroLetti, tar.Valore);
                            }
                            if (tar.Valore != lastprice_s)
                            {
                                lastrate = new RateTigerRate();
                                lastrate.DataInizio = giorno;
                                lastrate.Listino = listino.Descrizione;
                                lastrate.Tipologia = tipologia.Codice;
                                lastrate.Prezzo = tar.Valore;
                                lastrate.NumeroLetti = (short)tar.NumeroLetti;
                                lastprice[tar.NumeroLetti] = tar.Valore;
                                rates.Add(lastrate);
                            }
                            // Every matching price row extends DataFine of the most recently
                            // created rate to the current day.
                            lastrate.DataFine = giorno;
                        }
                    }
                }
            }
            // The result of sendRateRateTiger is discarded.
            sendRateRateTiger(rates);
        }

        private bool sendRateRateTiger(ObservableCollection<RateTigerRate> rates)
        {
            String percorsofile = this.PercorsoTelematici + @"\rates" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";

            // The envelope is built as plain text, written to a timestamped file and then reloaded
            // as an XmlDocument. The load throws if the assembled text is not well-formed.
            StreamWriter sw = new StreamWriter(percorsofile);
            StringBuilder ratecontent = new StringBuilder("<SOAP-ENV:Envelope xmlns:SOAP-ENV=\"http://schemas.xmlsoap.org/soap/envelope/\">");
            ratecontent.AppendLine("<SOAP-ENV:Header xmlns:wsa=\"http://www.w3.org/2005/08/addressing\" xmlns:wsu=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd\" xmlns:wsse=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd\">");
            ratecontent.AppendLine("  <PartnerID xmlns=\"http://www.ratetiger.com/rtconnect\">PARTNER_ID</PartnerID>");
            ratecontent.AppendLine("</SOAP-ENV:Header>");
            ratecontent.AppendLine("<SOAP-ENV:Body>");
            ratecontent.AppendLine("  <OTA_HotelRatePlanNotifRQ EchoToken=\"case38\" MessageContentCode=\"8\" TimeStamp=\"" + String.Format("{0:s}", DateTime.Now) + "\" Version=\"1\" xmlns=\"http://www.opentravel.org/OTA/2003/05\">");
            ratecontent.AppendLine("     <RatePlans HotelCode=\"" + Parametri.CodiceHotel + "\">");
            // One RatePlan is written for each distinct price list description, even when all its
            // rates are skipped below and Rates stays empty.
            foreach (var listino in rates.Select(x => x.Listino).Distinct())
            {
                ratecontent.AppendLine("      <RatePlan RatePlanCode=\"" + listino + "\"> ");
                ratecontent.AppendLine("        <Rates>");
                // Rates with a null or zero price are left out.
                foreach (var rate in rates.Where(x => x.Listino == listino && x.Prezzo != null && x.Prezzo != 0))
                {
                    ratecontent.AppendLine("          " + createRate(rate.DataInizio.ToString("yyyy-MM-dd"), rate.DataFine.ToString("yyyy-MM-dd"), rate.Tipologia));
                    ratecontent.AppendLine("            <BaseByGuestAmts>");
                    ratecontent.AppendLine("          " + createBaseByGuestAmt(rate));
                    ratecontent.AppendLine("            </BaseByGuestAmts>");
                    // createRate opens the Rate element without closing it, so this line closes
                    // it.
                    ratecontent.AppendLine("          </Rate>");                    
                }
                ratecontent.AppendLine("        </Rates>");
                ratecontent.AppendLine("      </RatePlan>");
            }
            ratecontent.AppendLine("     </RatePlans>");
            ratecontent.AppendLine("  </OTA_HotelRatePlanNotifRQ>");
            ratecontent.AppendLine("  </SOAP-ENV:Body>");
            ratecontent.AppendLine("</SOAP-ENV:Envelope>");
            sw.Write(ratecontent);
            sw.Flush();
            sw.Close();
            XmlDocument doc = new XmlDocument();
            doc.Load(new StreamReader(percorsofile));
            bool ret = InviaRateTiger(doc, percorsofile);
            return ret;
        }

        /// <summary>
        /// A hand-picked file is passed to readPull with false as the second argument, and nothing
        /// is stored here.
        /// </summary>
        internal void CaricaManualeRateTiger(String nomefile)
        {
            readPull(nomefile, false);
        }

        private string createRate(string start, string end, string roomCode)
        {
            // Builds only the opening Rate tag. The values are inserted without XML escaping, so
            // they must not contain quotes or angle brackets.
            string risultato = "<Rate CurrencyCode=\"EUR\" Start=\"" + start + "\" InvTypeCode=\"" + roomCode + "\" End=\"" + end + "\"";
            risultato += ">";
            return risultato;
        }

        private string createBaseByGuestAmt(RateTigerRate rate)
        {
            StringBuilder risultato = new StringBuilder();
            // A missing or zero bed count is changed to 1 on the passed rate itself, so the
            // caller's object is modified.
            if (rate.NumeroLetti == null || rate.NumeroLetti == 0) rate.NumeroLetti = 1;
            // Formatting with "0.00" and then swapping commas for dots gives two decimals with a
            // dot separator: 85.5 becomes "85.50" in any culture.
            risultato.AppendLine("    <BaseByGuestAmt AgeQualifyingCode=\"10\" AmountAfterTax=\"" + rate.Prezzo.Value.ToString("0.00").Replace(",", ".") + "\" NumberOfGuests=\"" + rate.NumeroLetti + "\"/>");
            return risultato.ToString();
        }

        private bool TrasmettiDisponibilitaRateTiger(Disponibilita dispon)
        {
            // One availability record covers the whole send range with a single room count from
            // Pubblicate, so every day in the range gets the same number.
            RateTigerAvail rta = new RateTigerAvail
            {
                DataInizio = Parametriinvio.DataInizio,
                DataFine = Parametriinvio.DataFine,
                NumeroCamere = dispon.Pubblicate.Value,
                CodiceTipologia = dispon.CodiceTipologia
            };

            return sendAvailRateTiger(new List<RateTigerAvail> { rta });
        }

        #endregion RateTiger
    }
}
