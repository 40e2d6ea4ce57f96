/*
 * Exchanges XML with the Hermes channel-manager web service for the hotel. It can map remote room
 * types onto local ones, push availability and prices, and pull reservations into the local store.
 * Each outgoing call builds a "request" document with createHermesRequest or addElement and posts
 * it through SendHermes. SendHermes saves the request to disk and blocks until the reply arrives.
 * Every reply is written into a MemoryStream and loaded as an XDocument, then searched by element
 * name with getDescendants. The class-level state in Parametri, Parametriinvio and
 * Parametriricezione carries the inputs, and Resoconto collects the report of applied
 * reservations.
 */
using System;
using System.ComponentModel;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Main;
using Libreria;
using Controlli;
using GestioneAnagrafica.ViewModel;
using GalraNex.ViewModel;
using GalraNex.Model;
using System.Dynamic;
using ChannelManager.BusinessLogic;
using ChannelManager.DataAccess;
using ChannelManager.Model;
using ChannelManager.Model.Hermes;
using System.IO;
using System.Threading.Tasks;
using System.Xml;
using System.Xml.Linq;
using LibreriaHotel.Model;
using LibreriaWS;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Asks the service for the hotel's room list and, for each remote room, opens a dialog so
        /// the user can pick the local type it belongs to. The chosen remote id is stored in one of
        /// five channel-manager slots on that local type. The configuration is saved with
        /// AggiornaConfigurazione only after every room has been visited.
        /// </summary>
        private void RichiediTipologieHermes()
        {

            // This header matches the one createHermesRequest builds, but it is written out inline
            // here.
            XmlDocument xml = new XmlDocument();

            XmlElement Root = (XmlElement)xml.AppendChild(xml.CreateElement("request"));

            addElement(xml, Root, "type", "gethoteldetails");
            addElement(xml, Root, "companyid", "37");
            addElement(xml, Root, "username", utentehermes);
            addElement(xml, Root, "password", pwdhermes);
            addElement(xml, Root, "hotelid", Parametri.CodiceHotel);

            // The reply string is written into an in-memory stream and rewound to position 0 so
            // that XDocument.Load reads it from the start.
            MemoryStream normalreservationsfile = new MemoryStream();
            StreamWriter sw = new StreamWriter(normalreservationsfile);
            string risposta = SendHermes(xml, "getRoomDetails.do");
            sw.Write(risposta);
            sw.Flush();
            normalreservationsfile.Position = 0;

            var doc = XDocument.Load(normalreservationsfile); 

            // First() throws if the reply has no "rooms" element, for example when the service
            // returns only an error.
            XElement roomlist = getDescendants(doc, "rooms").First();
            IEnumerable<XElement> rooms = getDescendants(roomlist, "room");

            foreach (XElement room in rooms)
            {
                // These properties are the dialog's input: the remote id and name are shown, and
                // IdTipologiaScelta is cleared so a previous room's choice cannot carry over.
                IdTipologia = Convert.ToInt32(room.Attributes().FirstOrDefault(x => x.Name == "id").Value);
                string roomname = getDescendants(room, "room_name").First().Value;
                CodiceTipologia = roomname;
                DescrizioneTipologia = roomname;
                IdTipologiaScelta = null;

                WPFChannelManagerTipologie win = new WPFChannelManagerTipologie(this);
                // ShowDialog returns true, false or null. True links the room, false aborts the
                // whole run, and null moves on to the next room without linking.
                bool? rit = win.ShowDialog();
                if (rit==true)
                {
                    // The local type is looked up by the id left in IdTipologiaScelta after the
                    // dialog closes, and nothing happens if no local type has that id.
                    Tipologierisorse tipologia = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                    if (tipologia!=null)
                    {
                        // The main slot is filled when it is empty (null or zero, per
                        // IsNullOrZero) or already holds this id. If one of the four extra slots
                        // already holds the id, nothing changes, so repeated runs add no
                        // duplicates.
                        if(Libreria.FunzioniNumeriche.IsNullOrZero<int?>(tipologia.IdChannelManager) || tipologia.IdChannelManager == IdTipologia)
                            tipologia.IdChannelManager = IdTipologia;
                        else if (tipologia.IdChannelManager1 == IdTipologia || tipologia.IdChannelManager2 == IdTipologia || tipologia.IdChannelManager3 == IdTipologia || tipologia.IdChannelManager4 == IdTipologia)
                        { }
                        else
                        {
                            // Otherwise the id goes into the first empty extra slot. For example,
                            // with IdChannelManager = 12, IdChannelManager1 = 14 and
                            // IdChannelManager2 = 0, remote room 15 lands in slot 2. When all four
                            // extra slots are taken, the id is not stored.
                            if (Libreria.FunzioniNumeriche.IsNullOrZero<int?>(tipologia.IdChannelManager1))
                                tipologia.IdChannelManager1 = IdTipologia;
                            else if (Libreria.FunzioniNumeriche.IsNullOrZero<int?>(tipologia.IdChannelManager2))
                                tipologia.IdChannelManager2 = IdTipologia;
                            else if (Libreria.FunzioniNumeriche.IsNullOrZero<int?>(tipologia.IdChannelManager3))
                                tipologia.IdChannelManager3 = IdTipologia;
                            else if (Libreria.FunzioniNumeriche.IsNullOrZero < int? > (tipologia.IdChannelManager4))
                                tipologia.IdChannelManager4 = IdTipologia;

                        }
                    }
                }
                else if (rit == false)
                    return;
            }

            // Reached only if the loop was not left by a false dialog result; a cancelled run
            // returns earlier and skips this save.
            AggiornaConfigurazione();

        }



        /// <summary>
        /// Shorthand that shows the success message box.
        /// </summary>
        private bool TrasmettiDisponibilitaHermes(Disponibilita dispon)
        {
            return TrasmettiDisponibilitaHermes(dispon,true);
        }

        /// <summary>
        /// Sends one availability record and returns whether the service acknowledged it.
        /// swriscontro controls only the success message; error messages are always shown.
        /// </summary>
        private bool TrasmettiDisponibilitaHermes(Disponibilita dispon,bool swriscontro)
        {
            XmlDocument xml = new XmlDocument();

            XmlElement Root = createHermesRequest(xml, Parametri, "availupdate");

            XmlElement udpateList = (XmlElement)Root.AppendChild(xml.CreateElement("updateslist"));

            XmlElement availupdate = (XmlElement)udpateList.AppendChild(xml.CreateElement("avail"));
            
            // The type must be present in Parametriinvio.ListaTipologie, otherwise tipologia is
            // null and the next line throws. The remote room id sent is the main slot
            // IdChannelManager, never one of the extra slots.
            Tipologierisorse tipologia = Parametriinvio.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse);
            addElement(xml, availupdate, "roomid", tipologia.IdChannelManager.ToString());
            // The inventory sent is the number of published rooms converted with
            // FunzioniNumeriche.ToInt.
            addElement(xml, availupdate, "inventory", FunzioniNumeriche.ToInt(dispon.Pubblicate).ToString());
            // Both dates use the yyyy-MM-dd form, so 5 March 2024 goes out as "2024-03-05".
            addElement(xml, availupdate, "datefrom", dispon.Data.ToString("yyyy-MM-dd"));
            addElement(xml, availupdate, "dateto", dispon.DataFine.ToString("yyyy-MM-dd"));


            MemoryStream normalreservationsfile = new MemoryStream();
            StreamWriter sw = new StreamWriter(normalreservationsfile);
            string risposta = SendHermes(xml, "availUpdate.do");
            sw.Write(risposta);
            sw.Flush();
            normalreservationsfile.Position = 0;

            var doc = XDocument.Load(normalreservationsfile); 

            // Success means an "ok" element anywhere in the reply. When it is absent, the reply's
            // "error" text is shown if there is one, otherwise a generic message.
            XElement check = getDescendants(doc, "ok").FirstOrDefault();
            if(check!=null)
            {
                if (swriscontro)
                    MessageBox.Show("Aggiornamento disponibilità avvenuto correttamente");
                return true;
            }
            else
            {
                XElement error = getDescendants(doc, "error").FirstOrDefault();
                if (error != null)
                    MessageBox.Show(error.Value);
                else
                    MessageBox.Show("Errore indefinito durante l'invio dei dati");
                return false;
            }

        }

        /// <summary>
        /// Shorthand that shows the success message box.
        /// </summary>
        private bool TrasmettiPrezziHermes()
        {
            return TrasmettiPrezziHermes(true);
        }

        /// <summary>
        /// Sends one price record built from the current contents of Parametriinvio. The caller
        /// must set Tipologia, ListinoDisponibilita, Valore and the update date range before
        /// calling.
        /// </summary>
        private bool TrasmettiPrezziHermes(bool swriscontro)
        {
            XmlDocument xml = new XmlDocument();

            XmlElement Root = createHermesRequest(xml, Parametri, "priceupdate");
            XmlElement udpateList = (XmlElement)Root.AppendChild(xml.CreateElement("updateslist"));

            // Both lookups use FirstOrDefault, and the results are dereferenced below, so the
            // selected type and price list must exist in their lists.
            Tipologierisorse tipologia = Parametriinvio.ListaTipologie.FirstOrDefault(x => x.Id == Parametriinvio.Tipologia.Id);

            Ctrhotel contratto = Parametriinvio.ListaListini.FirstOrDefault(x => x.Id == Parametriinvio.ListinoDisponibilita.Id);

            XmlElement updateprice = (XmlElement)udpateList.AppendChild(xml.CreateElement("price"));

            addElement(xml, updateprice, "roomid", tipologia.IdChannelManager.ToString());
            // The rate id comes from the price list's own IdChannelManager, and only the main slot
            // is used.
            addElement(xml, updateprice, "rateid", contratto.IdChannelManager.ToString());

            // Only Valore is sent, as price1, and it is formatted with the current culture's
            // ToString.
            addElement(xml, updateprice, "price1", Parametriinvio.Valore.ToString());
            addElement(xml, updateprice, "datefrom", Parametriinvio.DataInizioAggiornamento.ToString("yyyy-MM-dd"));
            addElement(xml, updateprice, "dateto", Parametriinvio.DataFineAggiornamento.ToString("yyyy-MM-dd"));

            MemoryStream normalreservationsfile = new MemoryStream();
            StreamWriter sw = new StreamWriter(normalreservationsfile);
            string risposta = SendHermes(xml, "priceUpdate.do");
            sw.Write(risposta);
            sw.Flush();
            normalreservationsfile.Position = 0;

            var doc = XDocument.Load(normalreservationsfile); 

            // The same ok or error check as the availability call, kept in a flag so there is a
            // single return point.
            XElement check = getDescendants(doc, "ok").FirstOrDefault();
            bool ritorno = true;
            if (check != null)
            {
                if (swriscontro)
                {
                    MessageBox.Show("Aggiornamento tariffe avvenuto correttamente");
                }
            }
            else
            {
                XElement error = getDescendants(doc, "error").FirstOrDefault();
                if (error != null)
                    MessageBox.Show(error.Value);
                else
                    MessageBox.Show("Errore indefinito durante l'invio dei dati");
                ritorno = false;
            }
            return ritorno;

        }

        



        /// <summary>
        /// Downloads the reservations for the date range in Parametriricezione and applies them
        /// through readHermesReservation.
        /// </summary>
        private void RicezionePrenotazioneHermes()
        {
            XmlDocument xml = new XmlDocument();

            XmlElement Root = createHermesRequest(xml, Parametri, "reslist");

            // A missing bound defaults to today, so with both dates empty the request covers only
            // the current day.
            DateTime datesearchfrom = (!Parametriricezione.DataInizio.HasValue) ? DateTime.Now : Parametriricezione.DataInizio.Value;
            DateTime datesearchto = (!Parametriricezione.DataFine.HasValue) ? DateTime.Now : Parametriricezione.DataFine.Value;

            addElement(xml, Root, "datefrom", datesearchfrom.ToString("yyyy-MM-dd"));
            addElement(xml, Root, "dateto", datesearchto.ToString("yyyy-MM-dd"));


            MemoryStream normalreservationsfile = new MemoryStream();
            StreamWriter sw = new StreamWriter(normalreservationsfile);
            string risposta = SendHermes(xml, "resList.do");
            sw.Write(risposta);
            sw.Flush();
            normalreservationsfile.Position = 0;
            readHermesReservation(normalreservationsfile);
        }

        /// <summary>
        /// Applies a reservation list saved on disk, going through the same parsing path as a
        /// downloaded one. The using block closes the file even if parsing throws.
        /// </summary>
        public void CaricaManualeHermes(string nomefile)
        {
            using (Stream normalreservationsfile = System.IO.File.Open(nomefile, System.IO.FileMode.Open))
            {
                readHermesReservation(normalreservationsfile);
            }
        }

        /// <summary>
        /// Parses a reservation list, whether it came from the service or from a file, and applies
        /// each reservation to the local store according to bridator status. Elements are matched by
        /// local name through getDescendants.
        /// </summary>
        private void readHermesReservation(Stream reservations)
        {

            // Every reservation found under every "getreservationlist" element is processed, in
            // document order.
            var doc = XDocument.Load(reservations);

            foreach (XElement newlist in getDescendants(doc, "getreservationlist"))
            {
                foreach (XElement prenotazione in getDescendants(newlist, "reservation"))
                {
                    // The annotation list starts empty so that a reservation without room requests
                    // still has a non-null list.
                    Reservation reservation = new Reservation();

                    reservation.IdStruttura = StrutturaCorrente.Id;
                    reservation.annotations = new List<string>();

                    // hermescode, sourcecode and status are required attributes, and First()
                    // throws if any of them is missing. The same holds for the arrival, departure
                    // and lastmodifydate elements.
                    reservation.hermescode = prenotazione.Attributes().First(x => x.Name == "hermescode").Value;
                    reservation.sourcecode = prenotazione.Attributes().First(x => x.Name == "sourcecode").Value;

                    reservation.arrival = DateTime.Parse(getDescendants(prenotazione, "arrival").First().Value);
                    reservation.departure = DateTime.Parse(getDescendants(prenotazione, "departure").First().Value);
                    reservation.lastmodifydate = DateTime.Parse(getDescendants(prenotazione, "lastmodifydate").First().Value);
                    // The full modification timestamp is optional. It stays unset when absent, and
                    // the "M" branch below depends on that.
                    XElement temp = getDescendants(prenotazione, "lastmodifydatefull").FirstOrDefault();
                    if (temp != null) reservation.lastmodifydatefull = DateTime.Parse(temp.Value);

                    reservation.status = prenotazione.Attributes().First(x => x.Name == "status").Value;
                    XElement temp2 = getDescendants(prenotazione, "channel").FirstOrDefault();
                    if (temp2 != null)
                    {
                        // The channel's "code" attribute is required once a channel element
                        // exists.
                        int code = int.Parse(temp2.Attributes().First(x => x.Name == "code").Value);

                        company company = new company();
                        company.companycode = code;
                        // Company details are searched in the whole reservation, not inside the
                        // channel element. If they are present, all seven child elements must
                        // exist, because each uses First().
                        XElement companyinfo = getDescendants(prenotazione, "companyinformation").FirstOrDefault();
                        if (companyinfo != null)
                        {
                            company.name = getDescendants(companyinfo, "name").First().Value;
                            company.address = getDescendants(companyinfo, "address").First().Value;
                            company.city = getDescendants(companyinfo, "city").First().Value;
                            company.zip = getDescendants(companyinfo, "zip").First().Value;
                            company.country = getDescendants(companyinfo, "country").First().Value;
                            company.stateprovince = getDescendants(companyinfo, "stateprovince").First().Value;
                            company.phone = getDescendants(companyinfo, "phone").First().Value;
                        }
                        else
                        {
                            // Without company details, the channel element's own text is used as
                            // the company name.
                            company.name = temp2.Value;
                        }

                        reservation.company = company;
                    }

                    reservation.rooms = new List<room>();
                    // Each room element becomes one room entry.
                    foreach (XElement singleroom in getDescendants(prenotazione, "room"))
                    {
                        room room = new room();
                        XElement roomname = getDescendants(singleroom, "room_name").FirstOrDefault();
                        if (roomname != null)
                            room.name = roomname.Value;

                        // Occupancy is children plus adults, so adults="2" and children="1" give
                        // 3. Both attributes must be present, or .Value on a null attribute
                        // throws.
                        XElement occupancy = getDescendants(singleroom, "occupancy").First();
                        room.occupancy = Convert.ToInt32(occupancy.Attributes().FirstOrDefault(x => x.Name == "children").Value);
                        room.occupancy += Convert.ToInt32(occupancy.Attributes().FirstOrDefault(x => x.Name == "adults").Value);

                        room.code = Convert.ToInt32(singleroom.Attributes("code").First().Value);
                        room.count = Convert.ToInt32(singleroom.Attributes("count").First().Value);
                        room.rates = new List<rate>();



                        XElement rates = getDescendants(singleroom, "ratesperday").FirstOrDefault();
                        if (rates != null)
                        {
                            // The meal plan is stored on the reservation, not the room, so with
                            // several rooms the last room that has "ratesperday" sets it. An empty
                            // or missing value leaves it null.
                            string mealplan = getAttributeValue(rates, "mealplan");

                            reservation.mealplan = (!string.IsNullOrEmpty(mealplan))?int.Parse(mealplan):(int?)null;

                            foreach (XElement ratesmall in getDescendants(rates, "rateperday"))
                            {
                                rate room_rate = new rate();
                                // The period is turned into a comma before parsing with the
                                // current culture, so "85.50" is parsed as "85,50".
                                room_rate.amount = decimal.Parse(ratesmall.Attributes("amount").First().Value.Replace('.', ','));
                                room_rate.date = DateTime.Parse(ratesmall.Attributes("date").First().Value.Replace('.', ','));
                                room.rates.Add(room_rate);
                            }
                        }

                        // A nonzero "taxes" value, whatever its size, multiplies every daily rate
                        // of this room by 1.1 and rounds to 2 decimals. For example, 85.50 becomes
                        // 94.05.
                        XElement tax = getDescendants(singleroom, "taxes").FirstOrDefault();
                        if (tax != null)
                        {
                            decimal valoretax = decimal.Parse(tax.Value.Replace('.', ','));
                            if (valoretax != 0)
                            {
                                foreach (rate tariffa in room.rates)
                                    tariffa.amount = FunzioniNumeriche.Arrotonda(tariffa.amount * 1.1M, 2);
                            }
                        }

                        reservation.rooms.Add(room);
                    }


                    // When room requests exist, the annotation list is replaced and filled from
                    // them.
                    XElement notes = getDescendants(prenotazione, "roomrequests").FirstOrDefault();
                    if (notes != null)
                    {
                        reservation.annotations = new List<string>();
                        XElement smoke = getDescendants(notes, "noskokingroom").FirstOrDefault();
                        if (smoke != null)
                        {
                            // The no-smoking note is added only when the element's text is exactly
                            // "0".
                            if (smoke.Value == "0")
                                reservation.annotations.Add("No Smoking room");
                        }
                        XElement temp3 = getDescendants(notes, "note").FirstOrDefault();
                        if (temp3 != null)
                            reservation.annotations.Add(temp3.Value);
                    }

                    // All nine guest child elements are read with .Value after FirstOrDefault, so
                    // each must exist once "guestinformation" is present.
                    XElement guest = getDescendants(prenotazione, "guestinformation").FirstOrDefault();
                    if (guest != null)
                    {
                        reservation.guest = new guestinformation();
                        XElement temp3 = getDescendants(guest, "address").FirstOrDefault();
                        reservation.guest.address = temp3.Value;
                        XElement temp4 = getDescendants(guest, "city").FirstOrDefault();
                        reservation.guest.city = temp4.Value;
                        XElement temp5 = getDescendants(guest, "country").FirstOrDefault();
                        reservation.guest.country = temp5.Value;
                        XElement temp6 = getDescendants(guest, "email").FirstOrDefault();
                        reservation.guest.email = temp6.Value;
                        XElement temp7 = getDescendants(guest, "firstname").FirstOrDefault();
                        reservation.guest.name = temp7.Value;
                        XElement temp8 = getDescendants(guest, "lastname").FirstOrDefault();
                        // The last name is appended to the surname with +=. On a new
                        // guestinformation, where the surname starts empty or null, this just
                        // stores the value.
                        reservation.guest.surname += temp8.Value;
                        XElement temp9 = getDescendants(guest, "phone").FirstOrDefault();
                        reservation.guest.phone = temp9.Value;
                        XElement temp10 = getDescendants(guest, "stateprovince").FirstOrDefault();
                        reservation.guest.stateprovince = temp10.Value;
                        XElement temp11 = getDescendants(guest, "zip").FirstOrDefault();
                        reservation.guest.zip = temp11.Value;

                        // Card data is searched in the whole reservation, but it is read only
                        // inside the guest block. Without "guestinformation" no card is stored,
                        // and if the card element exists, all four of its children must exist.
                        XElement creditcard = getDescendants(prenotazione, "creditcard").FirstOrDefault();
                        if (creditcard != null)
                        {
                            XElement temp12 = getDescendants(creditcard, "holder").FirstOrDefault();
                            reservation.guest.ccholder = temp12.Value;
                            XElement temp13 = getDescendants(creditcard, "number").FirstOrDefault();
                            reservation.guest.ccnumber = temp13.Value;
                            XElement temp14 = getDescendants(creditcard, "expiry").FirstOrDefault();
                            reservation.guest.ccexpiry = temp14.Value;
                            XElement temp15 = getDescendants(creditcard, "type").FirstOrDefault();
                            reservation.guest.cctype = temp15.Value;
                        }
                    }

                    // Status decides the action: "O" saves, "M" replaces and "C" cancels. Any
                    // other status is parsed and then ignored. Every provider message is appended
                    // to Resoconto, and swnuoveoperazioni is passed by reference so the provider
                    // can flag new operations.
                    switch (reservation.status)
                    {
                        case "O":
                            string risposta = provider.SalvaPrenotazioneHermes(reservation, ref swnuoveoperazioni);
                            Resoconto += risposta;                        
                            break;
                        case "M":
                            // Without a full timestamp the modification is always applied; with
                            // one, provider.swNuovaModifica decides whether this change should
                            // still be applied for that hermescode.
                            bool swpuoiinserire = true;
                            if(reservation.lastmodifydatefull != null)
                                swpuoiinserire = provider.swNuovaModifica(reservation.hermescode, reservation.lastmodifydatefull.Value);

                            if(swpuoiinserire)
                            {
                                // A modification is applied as cancel-then-save under the same
                                // hermescode, so the stored booking is replaced rather than
                                // merged.
                                Resoconto += provider.CancellaPrenotazioneHermes(reservation.hermescode, ref swnuoveoperazioni);

                                string risposta2 = provider.SalvaPrenotazioneHermes(reservation, ref swnuoveoperazioni);
                                Resoconto += risposta2;
                            }

                            break;
                        case "C":
                            Resoconto += provider.CancellaPrenotazioneHermes(reservation.hermescode, ref swnuoveoperazioni);
                            break;
                    }
                }
            }
        }

        /// <summary>
        /// Builds the common request header with the operation type, fixed company id, credentials
        /// and hotel code, and returns the root so callers can append their payload.
        /// </summary>
        private XmlElement createHermesRequest(XmlDocument xml, ParametriConfigurazione parametri, string operazione)
        {
            XmlElement Root = (XmlElement)xml.AppendChild(xml.CreateElement("request"));

            addElement(xml, Root, "type", operazione);
            addElement(xml, Root, "companyid", "37");
            addElement(xml, Root, "username", utentehermes);
            addElement(xml, Root, "password", pwdhermes);
            addElement(xml, Root, "hotelid", Parametri.CodiceHotel);

            return Root;
        }

        /// <summary>
        /// Pushes availability and then prices for every selected type and price list over the
        /// configured date range. It stops and returns false at the first call the service rejects,
        /// so the calls after that one are not sent.
        /// </summary>
        private bool InvioParametriHermes()
        {
            //INVIO DISPONIBILITA
            if(Parametriinvio.ListaTipologie.Where(x=>x.Selezione).Count()>0)
            {
                foreach (Tipologierisorse tipologia in Parametriinvio.ListaTipologie.Where(x=>x.Selezione))
                {
                    // Each day goes out as bridator own request. For example, a range from the 1st to
                    // the 3rd with two types makes 6 availability calls.
                    for (DateTime dara = Parametriinvio.DataInizio; dara <= Parametriinvio.DataFine; dara = dara.AddDays(1))
                    {
                        // The published count for each day comes from the contract chosen in
                        // ListinoDisponibilita, for this type and date.
                        int camere = provider.CaricaCamereContratto(Parametriinvio.ListinoDisponibilita.Id, tipologia.Id, dara);

                        Disponibilita dispon = new Disponibilita();
                        dispon.IdTipologieRisorse = tipologia.Id;
                        dispon.Pubblicate = camere;
                        dispon.Data = dara;

                        // Passing false suppresses the per-call success message so a long run does
                        // not open one box per day.
                        if (!TrasmettiDisponibilitaHermes(dispon, false))
                            return false;
                    }
                }
            }
                
            //INVIO TARIFFE
            if(Parametriinvio.ListaListini.Where(x=>x.Selezione).Count()>0 )
            {
                // Prices loop over days, then price lists, then types. With 2 days, 2 price lists
                // and 3 types, that is 12 price lookups.
                for (DateTime dara2 = Parametriinvio.DataInizio; dara2 <= Parametriinvio.DataFine; dara2 = dara2.AddDays(1))
                {
                    foreach (Ctrhotel contratto in Parametriinvio.ListaListini.Where(x => x.Selezione))
                    {
                        foreach (Tipologierisorse tipologia in Parametriinvio.ListaTipologie.Where(x => x.Selezione))
                        {
                            // Only the first price row is used, and a day with no row or no
                            // Prezzo1 is skipped without failing the run.
                            Ctrhotelprezzi prezzi = provider.CaricaprezziListino(contratto.Id, tipologia.Id, dara2).FirstOrDefault();
                            if (prezzi != null)
                            {
                                if (prezzi.Prezzo1 != null)
                                {
                                    // TrasmettiPrezziHermes reads its input from Parametriinvio,
                                    // so these assignments must come before the call. They also
                                    // overwrite the user's previous Tipologia and
                                    // ListinoDisponibilita.
                                    Parametriinvio.Tipologia = tipologia;
                                    Parametriinvio.ListinoDisponibilita = contratto;
                                    Parametriinvio.Valore = prezzi.Prezzo1.Value;
                                    Parametriinvio.Valore2 = prezzi.Prezzo2.Value;
                                    Parametriinvio.Valore3 = prezzi.Prezzo3.Value;
                                    Parametriinvio.Valore4 = prezzi.Prezzo4.Value;

                                    if (!TrasmettiPrezziHermes(false))
                                        return false;
                                }
                            }
                        }
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Appends a child element with the given text. Setting InnerText escapes XML special
        /// characters in the value.
        /// </summary>
        private void addElement(XmlDocument xml, XmlElement element, string name, string value)
        {
            XmlElement type = (XmlElement)element.AppendChild(xml.CreateElement(name));
            type.InnerText = value;
        }

        /// <summary>
        /// Posts a request to the named service operation and returns the reply as an XML string.
        /// </summary>
        private string SendHermes(XmlDocument xml, string operation)
        {

            // A copy of every request is saved in PercorsoTelematici, named with a timestamp to
            // the second.
            string nomefilehermes = PercorsoTelematici + "\\requestHR" + DateTime.Now.ToString("ddMMyyHHmmss");
            xml.Save(nomefilehermes);

            // The async sender runs on the thread pool, and .Result blocks the caller until the
            // reply arrives, so all Hermes methods here are synchronous.
            var x = Task.Run(async () =>
            {
                var temp1 = await LibreriaWS.Sender.HermesSendRequest(xml, operation, PercorsoTelematici);
                return temp1;
            });
            string response = x.Result;

            // The response must be well-formed XML; LoadXml throws otherwise. Bridator InnerXml is
            // returned so callers can parse it again.
            XmlDocument xml2 = new XmlDocument();
            xml2.LoadXml(response);
            return xml2.InnerXml;
        }

    }


}
