/*
 * Imports reservations from a pulled XML file into the current property (StrutturaCorrente).
 * readPull walks each reservation element and maps its IDs, dates, agency, rates, guest counts,
 * notes, payment card and guests into a HotelReservation. It then hands the reservation to
 * provider to save, modify or cancel, according to ResStatus. When the caller asks for it, each
 * processed reservation is acknowledged with createHandShake. If parametri.sw2Vie is also true,
 * availability for the affected dates is reloaded and pushed through CaricaDatiInvio,
 * CaricaDateDisponibilita and EseguiAggiornamentoDisponibilita, which also updates the shared
 * Parametriinvio, ListaTipologieFiltro and TipologiaFiltro state. The getDescendants,
 * getExactDescendants and getAttributeValue helpers do the XML lookups, and CreateNonce returns
 * fresh random bytes.
 */
using ChannelManager.DataAccess;
using ChannelManager.Extensions;
using ChannelManager.Model;
using ChannelManager.Model.RateTiger;
using ChannelManager.Model.Rest_Commerce;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Security.Cryptography;
using System.Web;
using System.Windows;
using System.Xml.Linq;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Parses nomefile with XDocument.Load and processes one reservation at a time, so
        /// reservations handled before an exception have already reached provider. When
        /// swsendhandshake is false, no handshake or availability push is sent, and a "Fine
        /// importazione" box is shown instead for each reservation that reaches that point.
        /// </summary>
        private void readPull(string nomefile,bool swsendhandshake)
        {
            XDocument doc = XDocument.Load(nomefile);
            OTA_ResRetrieveRS OTA_Input = new OTA_ResRetrieveRS();
            // This call uses the XDocument overload below, so any element under the root whose
            // local name contains "ReservationsList", in any case, is treated as a list.
            foreach (var reservationslist in getDescendants(doc, "ReservationsList"))
            {
                // The list is replaced for each ReservationsList element, so OTA_Input only holds
                // reservations from the list currently being read.
                OTA_Input.ReservationList = new List<HotelReservation>();
                
                foreach (var reservation in getDescendants(reservationslist, "HotelReservation"))
                {
                    // One RateResID per reservation. It is filled from the IDs below and later
                    // gets UniqueID and Type from the UniqueID element, and its RESId is the key
                    // passed to every provider call.
                    var pullId = new RateResID();
                    HotelReservation hotelReservation = new HotelReservation();
                    hotelReservation.IdStruttura = StrutturaCorrente.Id;
                    hotelReservation.Note = new List<string>();

                    // First() throws if the reservation has no HotelReservationIDs element, so
                    // that element is required.
                    var reservation_ids = getDescendants(reservation, "HotelReservationIDs").First();

                    // With several HotelReservationID entries, each one overwrites the same pullId
                    // fields, so the values of the last entry are the ones kept.
                    foreach (var id in getDescendants(reservation_ids, "HotelReservationID"))
                    {
                        // All three attributes must be present and hold integers. A missing one
                        // makes FirstOrDefault return null and .Value throw, and a non-numeric
                        // value makes Int32.Parse throw.
                        pullId.RPHId = Int32.Parse(id.Attributes().FirstOrDefault(x => x.Name == "HotelReservationID_RPH").Value);
                        pullId.RESId = Int32.Parse(id.Attributes().FirstOrDefault(x => x.Name == "ResID_Value").Value);
                        pullId.RESIdType = Int32.Parse(id.Attributes().FirstOrDefault(x => x.Name == "ResID_Type").Value);
                        hotelReservation.PullId=pullId;
                    }

                    OTA_Input.ReservationList.Add(hotelReservation);
                    
                    // The creation time comes from CreateDateTime, then LastModifyDateTime, then
                    // the local clock. DateTime.Parse reads the text with the current culture.
                    XAttribute dataCreazione = reservation.Attributes().FirstOrDefault(x => x.Name == "CreateDateTime");
                    if (dataCreazione != null)
                        hotelReservation.CreatedTime = DateTime.Parse(dataCreazione.Value);
                    else
                    {
                        XAttribute dataModifica = reservation.Attributes().FirstOrDefault(x => x.Name == "LastModifyDateTime");
                        if(dataModifica!=null)
                            hotelReservation.CreatedTime = DateTime.Parse(dataModifica.Value);
                        else
                            hotelReservation.CreatedTime = DateTime.Now;
                    }
                    // ResStatus is required. Its value picks the later branch: "Commit" saves,
                    // "Modify" modifies, and "Cancel" is only handled when the reservation has no
                    // RoomStays element.
                    hotelReservation.ResStatus= reservation.Attributes().FirstOrDefault(x => x.Name == "ResStatus").Value;
                    // The agency is optional, but when the element is present, its Code attribute
                    // must be an integer.
                    XElement agenzia = getDescendants(reservation, "CompanyName").FirstOrDefault();
                    if(agenzia!=null)
                    {
                        Agenzia ag = new Agenzia();
                        ag.CompanyCode = Int32.Parse(agenzia.Attributes().FirstOrDefault(x => x.Name == "Code").Value);
                        // For the licence value "723" only, company code 27801 is stored as
                        // 155800. Any other code or licence keeps the parsed value.
                        if (Libreria.InfoGlobali.LicenzaUso == "723" && ag.CompanyCode == 27801)
                            ag.CompanyCode = 155800;
                        ag.CompanyName = agenzia.Value.ToUpper();
                        hotelReservation.Company = ag;
                    }
                    
                    // When present, the UniqueID element needs both ID and Type, and Type must
                    // parse as an integer. The values go both onto the reservation and onto
                    // pullId.
                    var unique_id = getDescendants(reservation, "UniqueID").FirstOrDefault();
                    if(unique_id!=null)
                    {
                        UniqueIDType unique = new UniqueIDType();
                        unique.ID = unique_id.Attributes().FirstOrDefault(x => x.Name == "ID").Value; 
                        unique.Type = unique_id.Attributes().FirstOrDefault(x => x.Name == "Type").Value;
                        pullId.UniqueID = unique.ID;
                        pullId.Type = Int32.Parse(unique.Type);
                        hotelReservation.UniqueID = unique;
                    }
                    // Only the first RoomStays element is used. Its presence decides between the
                    // save/modify path below and the cancel-only path in the else branch.
                    var roomstays = getDescendants(reservation, "RoomStays").FirstOrDefault();
                    if (roomstays != null)
                    {
                        hotelReservation.RoomStays = new List<RoomStay>();
                        foreach (var roomstay in getDescendants(roomstays, "RoomStay"))
                        {
                            // The stay is added to the list before its fields are filled, so a
                            // parse failure part-way leaves a half-filled stay in RoomStays.
                            RoomStay rs = new RoomStay();
                            hotelReservation.RoomStays.Add(rs);
                            var timespan = getDescendants(roomstay, "TimeSpan").FirstOrDefault();
                            if(timespan!=null)
                            {
                                // Both Start and End must be present and parseable once TimeSpan
                                // exists. Otherwise the stay keeps bridator default dates.
                                rs.Start = DateTime.Parse(timespan.Attributes().FirstOrDefault(x => x.Name == "Start").Value);
                                rs.End = DateTime.Parse(timespan.Attributes().FirstOrDefault(x => x.Name == "End").Value);
                            }

                            var roomrates = getDescendants(roomstay, "RoomRates").FirstOrDefault();
                            if(roomrates!=null)
                            {
                                rs.RoomRates = new List<RoomRateType>();
                                foreach (var roomrate in getDescendants(roomrates, "RoomRate"))
                                {
                                    RoomRateType rrt = new RoomRateType();
                                    rs.RoomRates.Add(rrt);
                                    // NumberOfUnits, RatePlanCode and RoomTypeCode are required on
                                    // every RoomRate. A missing one throws.
                                    rrt.NumberOfUnits = Int32.Parse(roomrate.Attributes().FirstOrDefault(x => x.Name == "NumberOfUnits").Value);
                                    rrt.RatePlanCode = roomrate.Attributes().FirstOrDefault(x => x.Name == "RatePlanCode").Value;
                                    rrt.RoomTypeCode = roomrate.Attributes().FirstOrDefault(x => x.Name == "RoomTypeCode").Value;
                                    var rror = getDescendants(roomrate, "RoomRateDescription").FirstOrDefault();
                                    if (rror != null)
                                        rrt.Description=rror.Value;
                                    var rates = getDescendants(roomrate, "Rates").FirstOrDefault();
                                    if(rates!=null)
                                    {
                                        rrt.Rates = new List<RateType>();

                                        foreach(var rate in getDescendants(rates, "Rate"))
                                        {
                                            RateType rt = new RateType();
                                            rrt.Rates.Add(rt);
                                            // UnitMultiplier, EffectiveDate and ExpireDate are
                                            // required on every Rate and are parsed as integer and
                                            // dates.
                                            rt.UnitMultiplier = Int32.Parse(rate.Attributes().FirstOrDefault(x => x.Name == "UnitMultiplier").Value);
                                            rt.EffectiveDate = DateTime.Parse(rate.Attributes().FirstOrDefault(x => x.Name == "EffectiveDate").Value);
                                            rt.ExplireDate = DateTime.Parse(rate.Attributes().FirstOrDefault(x => x.Name == "ExpireDate").Value);

                                            var baseRate = getDescendants(rate, "Base").FirstOrDefault();
                                            if (baseRate != null)
                                            {
                                                rt.Base = new BaseType();
                                                // The dot is turned into a comma before
                                                // Decimal.Parse, which uses the current culture. For
                                                // example, "120.50" becomes "120,50", which reads as
                                                // 120.50 only where the comma is the decimal
                                                // separator.
                                                if (baseRate.Attributes().FirstOrDefault(x => x.Name == "AmountAfterTax") != null)
                                                    rt.Base.AmountAfterTax = Decimal.Parse(baseRate.Attributes().FirstOrDefault(x => x.Name == "AmountAfterTax").Value.Replace('.', ','));
                                               
                                                var amountBeforeTax = baseRate.Attributes().FirstOrDefault(x => x.Name == "AmountBeforeTax");
                                                if (amountBeforeTax != null)
                                                    rt.Base.AmountBeforeTax = Decimal.Parse(baseRate.Attributes().FirstOrDefault(x => x.Name == "AmountBeforeTax").Value.Replace('.', ','));
                                                // CurrencyCode is required once a Base element
                                                // exists, even if neither amount attribute is
                                                // present.
                                                rt.Base.CurrencyCode = baseRate.Attributes().FirstOrDefault(x => x.Name == "CurrencyCode").Value;
                                                // The reduction applies only to rate plan "BAR" for
                                                // the agency with code 104300, checked after any
                                                // remapping above.
                                                if(rrt.RatePlanCode=="BAR" && hotelReservation.Company != null && hotelReservation.Company.CompanyCode==104300)
                                                {
                                                    // The amount is reduced after the currency is read,
                                                    // and only when AmountAfterTax was present. Without
                                                    // that attribute it stays at bridator default.
                                                    var percentuale = rt.Base.AmountAfterTax * 22 / 100;
                                                    // This subtracts 22 percent of the after-tax amount.
                                                    // For example, 100.00 becomes 100.00 - 22.00 =
                                                    // 78.00.
                                                    rt.Base.AmountAfterTax = rt.Base.AmountAfterTax - percentuale;
                                                }
                                            }
                                        }
                                    }
                                }
                                // After all room rates are read, the first RoomRateDescription
                                // found under RoomRates is also added to the reservation notes, so
                                // that text appears both on the rate and in Note.
                                var roomrateDescription=getDescendants(roomrates, "RoomRateDescription").FirstOrDefault();
                                if(roomrateDescription!=null)
                                    hotelReservation.Note.Add(roomrateDescription.Value);

                            }

                            var guestcounts=getDescendants(roomstay, "GuestCounts").FirstOrDefault();
                            if(guestcounts!=null)
                            {
                                rs.GuestCount = new GuestCounts();
                                // The comparison is exact and case-sensitive, so only the text
                                // "true" sets IsPerRoom, and "True" leaves it false. The attribute
                                // itself is required.
                                rs.GuestCount.IsPerRoom = guestcounts.Attributes().FirstOrDefault(x => x.Name == "IsPerRoom").Value == "true";
                                foreach(var guestcount in getDescendants(guestcounts,"GuestCount"))
                                {
                                    int numero = Int32.Parse(guestcount.Attributes().FirstOrDefault(x => x.Name == "Count").Value);
                                    // Code "10" adds to Adulti, and any other code adds to
                                    // Bambini. Entries accumulate, so two adult entries of 2 and 1
                                    // plus one other entry of 1 give Adulti 3 and Bambini 1.
                                    if (guestcount.Attributes().FirstOrDefault(x => x.Name == "AgeQualifyingCode").Value == "10")//Adulti
                                        rs.GuestCount.Adulti += numero;
                                    else//Child
                                        rs.GuestCount.Bambini += numero;
                                }
                            }
                            // Note is shared by the whole reservation, so the texts from each room
                            // stay are appended in order: rate description, comment texts, then
                            // special requests.
                            var comments = getDescendants(roomstay, "Comments").FirstOrDefault();
                            if(comments!=null)
                            {
                                foreach (var comment in getDescendants(comments, "Comment"))
                                {
                                    var commentText = getDescendants(comment, "Text").FirstOrDefault();
                                    if (commentText != null)
                                        hotelReservation.Note.Add(commentText.Value.ToUpper());
                                }
                            }

                            var specialrequests=getDescendants(roomstay, "SpecialRequests").FirstOrDefault();
                            if(specialrequests!=null)
                            {
                                foreach(var request in getDescendants(specialrequests,"SpecialRequest"))
                                {
                                    hotelReservation.Note.Add(request.Value.ToUpper());
                                }
                            }

                            var paymentCard = getDescendants(roomstay, "PaymentCard").FirstOrDefault();
                            if(paymentCard!=null)
                            {
                                rs.PaymentCard = new CreditCard();
                                rs.PaymentCard.CardCode = paymentCard.Attributes().FirstOrDefault(x => x.Name == "CardCode").Value;
                                rs.PaymentCard.ExpireDate = paymentCard.Attributes().FirstOrDefault(x => x.Name == "ExpireDate").Value;
                                // Spaces are removed from the number, for example "1234 5678"
                                // becomes "12345678". CardCode, ExpireDate and CardNumber are all
                                // required once PaymentCard exists.
                                rs.PaymentCard.CardNumber = paymentCard.Attributes().FirstOrDefault(x => x.Name == "CardNumber").Value.Replace(" ","");
                                var carholdername = getDescendants(paymentCard, "CardHolderName").FirstOrDefault();
                                if (carholdername != null)
                                    rs.PaymentCard.CardHolderName = getDescendants(paymentCard, "CardHolderName").First().Value.ToUpper();
                            }

                            // Guests are read from the reservation element, not from the room
                            // stay, and the Guests list is created again on each pass through the
                            // room-stay loop.
                            var resguests= getDescendants(reservation, "ResGuests").FirstOrDefault();
                            if(resguests!=null)
                            {
                                hotelReservation.Guests = new List<Guest>();
                                foreach (var resguest in getDescendants(resguests, "Customer"))
                                {
                                    Guest guest = new Guest();
                                    var Address = getDescendants(resguest, "Address").FirstOrDefault();
                                    // A Customer without an Address element is skipped completely,
                                    // including bridator name, phone and email.
                                    if (Address != null)
                                    {
                                        // Each address part is optional and stored upper-cased,
                                        // and missing parts stay unset.
                                        if (getDescendants(Address, "AddressLine").FirstOrDefault() != null)
                                            guest.AddressLine = getDescendants(Address, "AddressLine").First().Value.ToUpper();
                                        if (getDescendants(Address, "CityName").FirstOrDefault() != null)
                                            guest.CityName = getDescendants(Address, "CityName").First().Value.ToUpper();
                                        if (getDescendants(Address, "PostalCode").FirstOrDefault() != null)
                                            guest.PostalCode = getDescendants(Address, "PostalCode").First().Value.ToUpper();
                                        var stateProv = getDescendants(Address, "StateProv").FirstOrDefault();
                                        if (stateProv != null)
                                        {
                                            // A missing StateCode or ProvCode becomes an empty
                                            // string rather than null.
                                            guest.StateCode = stateProv.Attributes().FirstOrDefault(x => x.Name == "StateCode")==null?string.Empty:stateProv.Attributes().FirstOrDefault(x => x.Name == "StateCode").Value.ToUpper();
                                            guest.ProvCode = stateProv.Attributes().FirstOrDefault(x => x.Name == "ProvCode") == null ? string.Empty : stateProv.Attributes().FirstOrDefault(x => x.Name == "ProvCode").Value.ToUpper();
                                        }
                                        // Attributes() here runs over every matching CountryName
                                        // element, so the first Code attribute among them is
                                        // taken, or an empty string if there is none.
                                        guest.CountryNameCode = getDescendants(Address, "CountryName").Attributes().FirstOrDefault(x => x.Name == "Code")==null?string.Empty: getDescendants(Address, "CountryName").Attributes().FirstOrDefault(x => x.Name == "Code").Value.ToUpper();
                                        var person = getDescendants(resguest, "PersonName").FirstOrDefault();
                                        if (person != null)
                                        {
                                            // A missing GivenName or Surname is stored as null,
                                            // unlike the address codes above, which fall back to
                                            // an empty string.
                                            guest.GivenName = getDescendants(person, "GivenName").FirstOrDefault()==null?null: getDescendants(person, "GivenName").FirstOrDefault().Value.ToUpper();
                                            guest.Surname = getDescendants(person, "Surname").FirstOrDefault()==null?null: getDescendants(person, "Surname").FirstOrDefault().Value.ToUpper();
                                        }
                                        var telephone = getDescendants(resguest, "Telephone").FirstOrDefault();
                                        if (telephone != null)
                                            if (telephone.Attributes().FirstOrDefault(x => x.Name == "PhoneNumber") != null)
                                                guest.PhoneNumber = telephone.Attributes().FirstOrDefault(x => x.Name == "PhoneNumber").Value;
                                        var email = getDescendants(resguest, "Email").FirstOrDefault();
                                        // The email is kept as written. It is not upper-cased like
                                        // the other guest fields.
                                        if (email != null)
                                            guest.Email = email.Value;
                                        hotelReservation.Guests.Add(guest);
                                    }
                                }
                            }

                            // The text returned by each provider call is appended to resoconto.
                            // Statuses other than "Commit" and "Modify" are not sent to provider
                            // on this path.
                            if(hotelReservation.ResStatus == "Commit")
                            {
                                resoconto += provider.SalvaPrenotazioneRateTiger(hotelReservation, pullId.RESId);
                            }
                            else if(hotelReservation.ResStatus=="Modify")
                            {
                                resoconto +=provider.ModificaPrenotazioneRateTiger(hotelReservation, pullId.RESId);
                            }
                        }
                        // The handshake and the availability push run once per booking, after all
                        // bridator room stays. They only run when a RoomStays element was present.
                        if (swsendhandshake)
                        {
                            // The handshake uses the reservation's PullId and its status.
                            createHandShake(hotelReservation.PullId, hotelReservation.ResStatus);
                            // A null sw2Vie counts as false, so the availability push only runs
                            // when it is explicitly true.
                            if (parametri.sw2Vie.GetValueOrDefault())
                            {
                                //Invia Disponibilità aggiornata
                                Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15);
                                // The push window is taken from the first room stay only. First()
                                // throws if RoomStays is empty, which happens when the RoomStays
                                // element has no RoomStay child.
                                Parametriinvio.DataInizio = hotelReservation.RoomStays.First().Start;
                                Parametriinvio.DataFine = hotelReservation.RoomStays.First().End;

                                // A room type is kept if any IdChannelManager field is set or any
                                // CodiceChannelManager field is non-empty. Because && binds
                                // tighter than ||, each code is null-checked and empty-checked as
                                // a pair.
                                Parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie.Where(x => x.IdChannelManager != null || x.IdChannelManager1 != null || x.IdChannelManager2 != null || x.IdChannelManager3 != null
                                    || x.IdChannelManager4 != null || x.CodiceChannelManager != null && x.CodiceChannelManager != String.Empty
                                    || x.CodiceChannelManager1 != null && x.CodiceChannelManager1 != String.Empty
                                    || x.CodiceChannelManager2 != null && x.CodiceChannelManager2 != String.Empty
                                    || x.CodiceChannelManager3 != null && x.CodiceChannelManager3 != String.Empty
                                    || x.CodiceChannelManager4 != null && x.CodiceChannelManager4 != String.Empty));

                                // The price list with the lowest IdChannelManager is used for
                                // availability. It is null when ListaListini is empty.
                                Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();
                                ListaTipologieFiltro = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie);
                                // A placeholder type with Id 0 and empty code and description is
                                // put first and selected as TipologiaFiltro.
                                ListaTipologieFiltro.Insert(0, new Tipologierisorse() { Id = 0, Codice = "", Descrizione = "" });
                                TipologiaFiltro = ListaTipologieFiltro[0];
                                // The dates, the filtered types and the filter are all set before
                                // CaricaDateDisponibilita runs, and ListaDisponibilita is passed
                                // to EseguiAggiornamentoDisponibilita only after that call.
                                CaricaDateDisponibilita();
                                EseguiAggiornamentoDisponibilita(Parametriinvio.ListaDisponibilita);

                            }
                        }
                        else
                            MessageBox.Show("Fine importazione");
                    }
                    else
                    {
                        // Without a RoomStays element, only a cancellation is acted on. Commit or
                        // Modify reservations without stays are not sent anywhere.
                        if (hotelReservation.ResStatus == "Cancel")
                        {
                            provider.CancellaPrenotazioneRateTiger(hotelReservation, pullId.RESId);
                            DateTime? inizio = null;
                            DateTime? fine = null;
                            // The stored dates are requested by RESId after the cancellation call.
                            // Both out values start as null, so the push below is skipped unless
                            // both come back set.
                            provider.getReservationData(pullId.RESId, out inizio, out fine);
                            if (swsendhandshake)
                            {
                                createHandShake(hotelReservation.PullId, hotelReservation.ResStatus);

                                if (parametri.sw2Vie.GetValueOrDefault()&& fine!=null && inizio!=null)
                                {
                                    //Invia Disponibilità aggiornata
                                    Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15);
                                    // The push window here is the stored reservation period, since
                                    // a cancellation carries no room stays to read dates from.
                                    Parametriinvio.DataInizio = inizio.Value; 
                                    Parametriinvio.DataFine = fine.Value;

                                    Parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie.Where(x => x.IdChannelManager != null || x.IdChannelManager1 != null || x.IdChannelManager2 != null || x.IdChannelManager3 != null
                                        || x.IdChannelManager4 != null || x.CodiceChannelManager != null && x.CodiceChannelManager != String.Empty
                                        || x.CodiceChannelManager1 != null && x.CodiceChannelManager1 != String.Empty
                                        || x.CodiceChannelManager2 != null && x.CodiceChannelManager2 != String.Empty
                                        || x.CodiceChannelManager3 != null && x.CodiceChannelManager3 != String.Empty
                                        || x.CodiceChannelManager4 != null && x.CodiceChannelManager4 != String.Empty));

                                    Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();
                                    ListaTipologieFiltro = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie);
                                    ListaTipologieFiltro.Insert(0, new Tipologierisorse() { Id = 0, Codice = "", Descrizione = "" });
                                    TipologiaFiltro = ListaTipologieFiltro[0];
                                    CaricaDateDisponibilita();
                                    EseguiAggiornamentoDisponibilita(Parametriinvio.ListaDisponibilita);

                                }
                            }
                            else
                                MessageBox.Show("Fine importazione");
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Fills a new 16-byte array from the cryptographic random generator, so each call returns
        /// different, independent bytes.
        /// </summary>
        private byte[] CreateNonce()
        {
            RNGCryptoServiceProvider rngCsp = new RNGCryptoServiceProvider();
            byte[] nonce = new byte[16];
            rngCsp.GetBytes(nonce);
            return nonce;
        }
        // Return the descendants of an XDocument whose local name
        // contains this parameter, ignoring case.
        public IEnumerable<XElement> getDescendants(XDocument doc,
            string valore)
        {
            // The invariant culture with ignore-case makes "reservationslist" and
            // "RESERVATIONSLIST" match alike. Only the local name is tested, so the namespace is
            // ignored, and doc must have a root element.
            var comparison = StringComparison.InvariantCultureIgnoreCase;
            // Matching is by substring, not by exact name, so "Rate" also picks up "Rates",
            // "RoomRate" and "RoomRateDescription", and "RoomStay" also picks up "RoomStays".
            // Every element found is searched through all of bridator descendants, not just bridator direct
            // children.
            return doc.Root.Descendants().Where(x => x.Name.LocalName.IndexOf(valore, comparison) != -1);
        }

        // Return an attribute with a given name from an element.
        // If the attribute doesn't exist, return an empty string.
        string getAttributeValue(XElement element, string name)
        {
            // The string is converted to an XName with no namespace, so an attribute that has a
            // namespace never matches. With duplicate names, the first one wins.
            XAttribute attr =
                element.Attributes().FirstOrDefault(
                    x => x.Name == name);
            return attr == null ? string.Empty : attr.Value;
        }

        // Return the descendants of an XDocument whose local name
        // matches this parameter.
        private IEnumerable<XElement> getExactDescendants(XDocument doc,
            string valore)
        {
            // This is an exact, case-sensitive local-name match in any namespace. "RoomStay"
            // matches only RoomStay elements, not RoomStays.
            return doc.Root.Descendants().Where(x => x.Name.LocalName == valore);
            
        }
    }
}
