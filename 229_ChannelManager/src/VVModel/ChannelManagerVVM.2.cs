/*
 * Reads the reservation XML pulled from BookingExpert, builds a HotelReservationResp for each
 * HotelReservation, and hands it to the provider's save, modify or cancel method according to its
 * status, appending the returned text to the shared report. Room types, rates, notes, guests and
 * cards are read from the OTA elements. For some company and licence values the per-night amounts
 * are reduced before saving. When the handshake flag is set, each handled reservation is
 * acknowledged through SendConfirmationBE, which serializes an OTA_HotelResNotifRQ and posts it
 * through Sender. The other method sends a converted availability list one entry at a time.
 */
using ChannelManager.Model;
using ChannelManager.DataAccess;
using Libreria;
using System.Net.Http.Headers;
using System.Xml.Serialization;
using System.Web;
using LibreriaWS;
using System.ServiceModel;
using ChannelManager.ViewModel;
using ChannelManager.Model.Expedia;
using System.IO;
using GestioneAnagrafica.Model;
using System.Xml.Linq;
using System.ComponentModel;
using Controlli;
using System.Collections.ObjectModel;
using ChannelManager.Model.Feratel;
using ChannelManager.Model.Feratel.OTA;
using ChannelManager.Model.BookingExpert;
using System.Linq;
using ChannelManager.Model.Signum;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        #region BookingExpert
        /// <summary>
        /// Parses a pulled reservation list and records each booking by bridator ResStatus as new,
        /// modified or cancelled, optionally sending a confirmation back to the channel. Returns
        /// the accumulated report text; the method appends to the shared report field rather than a
        /// local, so earlier text in that field is returned too.
        /// </summary>
        private string readPullBE(string xml, bool swsendhandshake)
        {
            // XDocument.Parse throws on malformed XML, so a bad payload stops the method before
            // any reservation is saved or reported.
            XDocument doc = XDocument.Parse(xml);
            // result collects every HotelReservationResp built below, and its list is recreated
            // for each ReservationsList element.
            OTA_ResRetrieveRS result = new();
            foreach (XElement resretriv in XMLHelper.getDescendants(doc, "ReservationsList"))
            {
                // Turns true once a room stay finds ResGuests, and the branch after the room-stay
                // loop uses it to choose between saving by status and only reporting. It is
                // declared outside the reservation loop, so within one list it keeps its value
                // from one reservation to the next.
                bool hareservation = false;
                result.ReservationList = new List<HotelReservationResp>();
                foreach (XElement hotres in XMLHelper.getDescendants(resretriv, "HotelReservation"))
                {
                    XElement pos = XMLHelper.getDescendants(hotres, "POS").FirstOrDefault();
                    XElement source = XMLHelper.getDescendants(pos, "Source").FirstOrDefault();
                    XElement requestorID = XMLHelper.getDescendants(source, "RequestorID").FirstOrDefault();
                    // The requestor ID is kept only so SendConfirmationBE can write it into
                    // ResID_Source, and FirstOrDefault leaves the chain null when POS, Source or
                    // RequestorID is missing.
                    string requestorid = XMLHelper.GetAttributeValue(requestorID, "ID");
                    string requestortype = XMLHelper.GetAttributeValue(requestorID, "Type");
                    // prenotazione carries RESId, UniqueID and Type and is the object stored as
                    // PullId; the provider calls and the confirmation both read RESId from it.
                    RateResID prenotazione = new();
                    HotelReservationResp risposta = new();
                    risposta.IdStruttura = StrutturaCorrente.Id;
                    risposta.Note = new List<string>();
                    risposta.LastModifyDateTime = XMLHelper.GetAttributeValue(hotres, "LastModifyDateTime");
                    // First, not FirstOrDefault: a reservation without HotelReservationIDs throws
                    // InvalidOperationException and stops the whole pull.
                    XElement hotreservationids = XMLHelper.getDescendants(hotres, "HotelReservationIDs").First();
                    // With several HotelReservationID elements each one overwrites RESId, so the
                    // last ResID_Value wins; with none, PullId is never assigned.
                    foreach (XElement hotreservationid in XMLHelper.getDescendants(hotreservationids, "HotelReservationID"))
                    {
                        prenotazione.RESId = XMLHelper.GetAttributeValue(hotreservationid, "ResID_Value");
                        risposta.PullId = prenotazione;
                    }
                    result.ReservationList.Add(risposta);
                    #region  Dati comuni a tutte le prenotazioni

                    // The creation time falls back from CreateDateTime to LastModifyDateTime to
                    // the local clock, so CreatedTime is set in every case unless DateTime.Parse
                    // throws on an unreadable value.
                    XAttribute creationdate = hotres.Attributes().FirstOrDefault(x => x.Name == "CreateDateTime");
                    if (creationdate != null)
                        risposta.CreatedTime = DateTime.Parse(creationdate.Value);
                    else
                    {
                        XAttribute lastmoddate = hotres.Attributes().FirstOrDefault(x => x.Name == "LastModifyDateTime");
                        if (lastmoddate != null)
                            risposta.CreatedTime = DateTime.Parse(lastmoddate.Value);
                        else
                            risposta.CreatedTime = DateTime.Now;
                    }
                    risposta.ResStatus = XMLHelper.GetAttributeValue(hotres, "ResStatus");
                    // strappo holds the not-imported message built from ExtraInfo; with several
                    // ExtraInfo entries, the last one that is not a collect payment decides its
                    // text.
                    string strappo = String.Empty;
                    // swvirtual reaches risposta.swVirtual only when CompanyName exists, and
                    // swlongstay later chooses between the single and the three-step deduction.
                    bool swvirtual = false;
                    bool swlongstay = false;
                    XElement extensions = XMLHelper.getDescendants(hotres, "TPA_Extensions").FirstOrDefault();
                    if (extensions != null)
                    {
                        // ExtraDetails and ExtraDetail are searched across the whole reservation,
                        // not only inside TPA_Extensions, which only has to be present.
                        XElement extradetails = XMLHelper.getDescendants(hotres, "ExtraDetails").FirstOrDefault();
                        if (extradetails != null)
                        {
                            IEnumerable<XElement> extra = XMLHelper.getDescendants(hotres, "ExtraDetail");
                            foreach (XElement extraelement in extra)
                            {
                                // Order matters for each ExtraInfo: any casing of virtual sets the
                                // flag, then a Hotel collect or Collect payment text clears it
                                // again. For example, "Virtual card - Hotel collect" ends false
                                // and builds no message, while "Virtual card" ends true and sets
                                // strappo. Every ExtraInfo text is kept as a note with its
                                // original casing.
                                if (XMLHelper.GetAttributeValue(extraelement, "DetailName") == "ExtraInfo")
                                {
                                    if (extraelement.Value.ToLower().Contains("virtual"))
                                        swvirtual = true;
                                    risposta.Note.Add(extraelement.Value);
                                    if (extraelement.Value.Contains("Hotel collect") || extraelement.Value.Contains("Collect payment"))
                                        swvirtual = false;
                                    else
                                        strappo = "Prenotazione " + prenotazione.RESId + "non importata " + extraelement.Value;
                                    if (extraelement.Value.ToUpper().Contains("LONG STAY"))
                                        swlongstay = true;
                                }
                                // reservationPayment matches Virtual case-sensitively and can only
                                // set the flag. If it comes after an ExtraInfo that cleared the
                                // flag, it turns it back on.
                                if (XMLHelper.GetAttributeValue(extraelement, "DetailName") == "reservationPayment")
                                    if (extraelement.Value.Contains("Virtual"))
                                        swvirtual = true;
                            }
                        }
                    }
                    XElement company = XMLHelper.getDescendants(hotres, "CompanyName").FirstOrDefault();
                    if (company != null)
                    {
                        Agenzia ag = new();
                        // int.Parse needs a numeric Code, because the company code is compared
                        // against fixed values further down to choose rate and company rules.
                        ag.CompanyCode = int.Parse(XMLHelper.GetAttributeValue(company, "Code"));
                        risposta.swVirtual = swvirtual;
                        ag.CompanyName = XMLHelper.GetAttributeValue(company, "CompanyShortName");
                        risposta.Company = ag;
                    }
                    XElement uniqueid = XMLHelper.getDescendants(hotres, "UniqueID").FirstOrDefault();
                    if (uniqueid != null)
                    {
                        UniqueIDType ut = new();
                        ut.ID = XMLHelper.GetAttributeValue(uniqueid, "ID");
                        ut.Type = XMLHelper.GetAttributeValue(uniqueid, "Type");
                        // Type must be an integer string, because prenotazione.Type is an int,
                        // while ut keeps both values as text.
                        prenotazione.UniqueID = ut.ID;
                        prenotazione.Type = int.Parse(ut.Type);
                        risposta.UniqueID = ut;
                    }
                    XElement roomstays = XMLHelper.getDescendants(hotres, "RoomStays").FirstOrDefault();
                    if (roomstays != null)
                    {
                        risposta.RoomStays = new List<RoomStay>();
                        foreach (XElement roomstay in XMLHelper.getDescendants(roomstays, "RoomStay"))
                        {
                            RoomStay stay = new();
                            risposta.RoomStays.Add(stay);
                            XElement timespan = XMLHelper.getDescendants(roomstay, "TimeSpan").FirstOrDefault();
                            if (timespan != null)
                            {
                                stay.Start = DateTime.Parse(XMLHelper.GetAttributeValue(timespan, "Start"));
                                stay.End = DateTime.Parse(XMLHelper.GetAttributeValue(timespan, "End"));
                            }
                            XElement roomtypes = XMLHelper.getDescendants(roomstay, "RoomTypes").FirstOrDefault();
                            if (roomtypes != null)
                            {
                                stay.RoomTypes = new List<RoomTypes>();
                                foreach (XElement roomtype in XMLHelper.getDescendants(roomtypes, "RoomType"))
                                {
                                    RoomTypes rt = new();
                                    stay.RoomTypes.Add(rt);
                                    rt.NumberOfUnits = int.Parse(XMLHelper.GetAttributeValue(roomtype, "NumberOfUnits"));
                                    rt.RoomTypeCode = XMLHelper.GetAttributeValue(roomtype, "RoomType");
                                    // Only when InfoGlobali.LicenzaUso is "92": if a room
                                    // description text contains the keyword, the company is
                                    // replaced with code 9000 and a fixed name. This writes into
                                    // risposta.Company, so it relies on CompanyName having been
                                    // read above.
                                    if (InfoGlobali.LicenzaUso == "92")
                                    {
                                        XElement roomdescription = XMLHelper.getDescendants(roomtype, "RoomDescription").FirstOrDefault();
                                        if (roomdescription != null)
                                        {
                                            string roomnote = XMLHelper.getDescendantValue(roomdescription, "Text");
                                            if (roomnote != null && roomnote.ToLower().Contains("italissimo"))
                                            {
                                                risposta.Company.CompanyCode = 9000;
                                                risposta.Company.CompanyName = "Italissimo";
                                            }
                                        }
                                    }

                                }
                            }
                            XElement rateplans = XMLHelper.getDescendants(roomstay, "RatePlans").FirstOrDefault();
                            if (rateplans != null)
                            {
                                XElement rateplan = XMLHelper.getDescendants(rateplans, "RatePlan").FirstOrDefault();
                                if (rateplan != null)
                                {
                                    XElement mealsincluded = XMLHelper.getDescendants(rateplan, "MealsIncluded").FirstOrDefault();
                                    if (mealsincluded != null)
                                    {
                                        // MealPlanCodes is parsed as one integer and stored on the
                                        // first room type of this stay, so RoomTypes must have
                                        // been read for this stay.
                                        string mealplancode = XMLHelper.GetAttributeValue(mealsincluded, "MealPlanCodes");
                                        if (!String.IsNullOrEmpty(mealplancode))
                                            stay.RoomTypes.First().MealPlanCode = int.Parse(XMLHelper.GetAttributeValue(mealsincluded, "MealPlanCodes"));
                                    }
                                }
                            }
                            // There are two pricing paths. With RoomRates, each Rate element gives
                            // one dated amount. Without them, the stay Total is spread evenly over
                            // the nights in the else branch.
                            XElement rateplanid = XMLHelper.getDescendants(roomstay, "RoomRates").FirstOrDefault();
                            if (rateplanid != null)
                            {
                                // This only checks that a RoomRate exists; Rates is then the first
                                // one anywhere under RoomRates.
                                XElement rateid = XMLHelper.getDescendants(rateplanid, "RoomRate").FirstOrDefault();
                                if (rateid != null)
                                {
                                    XElement rates = XMLHelper.getDescendants(rateplanid, "Rates").FirstOrDefault();
                                    if (rates != null)
                                    {
                                        stay.Rates = new List<RateType>();
                                        foreach (XElement rate in XMLHelper.getDescendants(rates, "Rate"))
                                        {
                                            RateType rt = new();
                                            stay.Rates.Add(rt);
                                            rt.UnitMultiplier = 1;
                                            // One RateType is made per Rate element, dated by its
                                            // EffectiveDate with a multiplier of 1, so the list
                                            // follows document order.
                                            rt.EffectiveDate = DateTime.Parse(XMLHelper.GetAttributeValue(rate, "EffectiveDate"));
                                            XElement basetype = XMLHelper.getDescendants(rate, "Total").FirstOrDefault();
                                            if (basetype != null)
                                            {
                                                rt.Base = new BaseType();
                                                // The dot is swapped for a comma before
                                                // decimal.Parse, so the text is read under a current
                                                // culture that uses the comma as decimal separator.
                                                // For example, "120.50" becomes "120,50", which
                                                // reads as 120.50. If the attribute is missing or
                                                // empty, the amount keeps whatever BaseType started
                                                // with.
                                                if (!String.IsNullOrEmpty(XMLHelper.GetAttributeValue(basetype, "AmountAfterTax")))
                                                    rt.Base.AmountAfterTax = decimal.Parse(XMLHelper.GetAttributeValue(basetype, "AmountAfterTax").Replace('.', ','));
                                                string importoprima = XMLHelper.GetAttributeValue(basetype, "AmountBeforeTax");
                                                // The deductions below apply only when the company
                                                // code is 15230 and LicenzaUso is "92", and they
                                                // overwrite AmountAfterTax in place.
                                                if (risposta.Company.CompanyCode == 15230)
                                                {
                                                    if (InfoGlobali.LicenzaUso == "92")
                                                    {
                                                        if (!swlongstay)
                                                        {
                                                            // Single deduction of 28 percent: 100.00 gives
                                                            // importodet 28.00 and leaves 72.00.
                                                            decimal detrazione = 0.28M;
                                                            decimal importodet = FunzioniNumeriche.Arrotonda((rt.Base.AmountAfterTax * detrazione), 2);
                                                            rt.Base.AmountAfterTax = FunzioniNumeriche.Arrotonda((rt.Base.AmountAfterTax - importodet), 2);
                                                        }
                                                        else
                                                        {
                                                            // For long stays, three deductions of 5, 10 and 20
                                                            // percent are taken one after another, each from the
                                                            // already reduced amount, so the total is not 35
                                                            // percent: 100.00 becomes 95.00, then 85.50, then
                                                            // 68.40.
                                                            for (int i = 0; i < 3; i++)
                                                            {
                                                                decimal detrazione = 0;
                                                                switch (i)
                                                                {
                                                                    case 0:
                                                                        detrazione = 0.05M;
                                                                        break;
                                                                    case 1:
                                                                        detrazione = 0.1M;
                                                                        break;
                                                                    case 2:
                                                                        detrazione = 0.2M;
                                                                        break;
                                                                }
                                                                decimal importodet = FunzioniNumeriche.Arrotonda((rt.Base.AmountAfterTax * detrazione), 2);
                                                                rt.Base.AmountAfterTax = FunzioniNumeriche.Arrotonda((rt.Base.AmountAfterTax - importodet), 2);
                                                            }
                                                        }


                                                    }
                                                }
                                                // The currency is copied for every Total, whether or
                                                // not a deduction was applied.
                                                rt.Base.CurrencyCode = XMLHelper.GetAttributeValue(basetype, "CurrencyCode");
                                            }
                                        }
                                    }
                                }
                            }
                            else
                            {
                                XElement basetype = XMLHelper.getDescendants(roomstay, "Total").FirstOrDefault();
                                if (basetype != null)
                                {
                                    stay.Rates = new List<RateType>();
                                    // In the fallback, AmountAfterTax is parsed without the comma
                                    // swap and divided by 100, so it is read as hundredths. For
                                    // example, "30000" becomes 300.00, and over 3 nights each
                                    // night gets 100.00. If Start and End give zero whole days,
                                    // including when TimeSpan was missing, the decimal division
                                    // throws DivideByZeroException.
                                    decimal importo = decimal.Parse(XMLHelper.GetAttributeValue(basetype, "AmountAfterTax")) / 100;
                                    int giorni = stay.End.Subtract(stay.Start).Days;
                                    // Each night is rounded on bridator own, so the nightly amounts can
                                    // add up to a few cents more or less than the total.
                                    decimal giornaliero = FunzioniNumeriche.Arrotonda(importo / giorni, 2);
                                    // One rate is added per night from Start up to but not
                                    // including End, so the departure day is not priced.
                                    for (DateTime data = stay.Start; data < stay.End; data = data.AddDays(1))
                                    {
                                        RateType rt = new();
                                        rt.UnitMultiplier = 1;
                                        rt.Base = new BaseType();
                                        rt.Base.AmountAfterTax = giornaliero;
                                        rt.EffectiveDate = data;
                                        rt.Base.CurrencyCode = XMLHelper.GetAttributeValue(basetype, "CurrencyCode");
                                        stay.Rates.Add(rt);
                                    }
                                }
                            }

                            // RoomRateDescription is searched inside RoomTypes, not RoomRates, and
                            // each match adds one note per room stay.
                            XElement roomratedescritpion = XMLHelper.getDescendants(roomtypes, "RoomRateDescription").FirstOrDefault();
                            if (roomratedescritpion != null)
                                risposta.Note.Add(roomratedescritpion.Value);
                            // Comment texts and special requests are stored upper-cased, unlike
                            // ExtraInfo notes, which keep their casing.
                            XElement comments = XMLHelper.getDescendants(roomstay, "Comments").FirstOrDefault();
                            if (comments != null)
                            {
                                foreach (XElement comment in XMLHelper.getDescendants(comments, "Comment"))
                                {
                                    XElement txt = XMLHelper.getDescendants(comment, "Text").FirstOrDefault();
                                    if (txt != null)
                                        risposta.Note.Add(txt.Value.ToUpper());
                                }
                            }
                            XElement specialrequests = XMLHelper.getDescendants(roomstay, "SpecialRequests").FirstOrDefault();
                            if (specialrequests != null)
                            {
                                foreach (XElement specialrequest in XMLHelper.getDescendants(specialrequests, "SpecialRequest"))
                                {
                                    risposta.Note.Add(specialrequest.Value.ToUpper());
                                }
                            }
                            // This card belongs to the room stay. The guarantee card read later
                            // from ResGlobalInfo goes to each guest instead.
                            XElement paymentcard = XMLHelper.getDescendants(roomstay, "PaymentCard").FirstOrDefault();
                            if (paymentcard != null)
                            {
                                stay.PaymentCard = new();
                                stay.PaymentCard.CardCode = XMLHelper.GetAttributeValue(paymentcard, "CardCode");
                                stay.PaymentCard.ExpireDate = XMLHelper.GetAttributeValue(paymentcard, "ExpireDate");
                                // Spaces are stripped from the stay card number, but the guarantee
                                // card in ResGlobalInfo keeps bridator number exactly as sent.
                                stay.PaymentCard.CardNumber = XMLHelper.GetAttributeValue(paymentcard, "CardNumber").Replace(" ", "");
                                XElement cardholdername = XMLHelper.getDescendants(paymentcard, "CardHolderName").FirstOrDefault();
                                if (cardholdername != null)
                                    stay.PaymentCard.CardHolderName = XMLHelper.getDescendants(paymentcard, "CardHolderName").First().Value.ToUpper();
                            }
                            // ResGuests is looked up on the whole reservation, so each room stay
                            // reads the same customers. Guests is recreated for every room stay
                            // and ends up holding the customers read during the last one.
                            XElement guestdetails = XMLHelper.getDescendants(hotres, "ResGuests").FirstOrDefault();
                            #endregion

                            if (guestdetails != null)
                            {
                                // Finding guest data sends this reservation down the
                                // save-by-status branch instead of the report-only branch.
                                hareservation = true;
                                risposta.Guests = new List<Guest>();
                                foreach (XElement cust in XMLHelper.getDescendants(guestdetails, "Customer"))
                                {
                                    Guest ospite = new();
                                    XElement address = XMLHelper.getDescendants(cust, "Address").FirstOrDefault();
                                    XElement person = XMLHelper.getDescendants(cust, "PersonName").FirstOrDefault();
                                    if (person != null)
                                    {
                                        // A missing given name or surname stays null, and a
                                        // present one is upper-cased.
                                        ospite.GivenName = XMLHelper.getDescendants(person, "GivenName").FirstOrDefault() == null ? null : XMLHelper.getDescendants(person, "GivenName").FirstOrDefault().Value.ToUpper();
                                        ospite.Surname = XMLHelper.getDescendants(person, "Surname").FirstOrDefault() == null ? null : XMLHelper.getDescendants(person, "Surname").FirstOrDefault().Value.ToUpper();
                                        XElement telephone = XMLHelper.getDescendants(cust, "Telephone").FirstOrDefault();
                                        if (telephone != null && XMLHelper.GetAttributeValue(telephone, "PhoneNumber") != null)
                                            ospite.PhoneNumber = XMLHelper.GetAttributeValue(telephone, "PhoneNumber");
                                        XElement email = XMLHelper.getDescendants(cust, "Email").FirstOrDefault();
                                        if (email != null)
                                            ospite.Email = email.Value;
                                    }
                                    if (address != null)
                                    {
                                        if (XMLHelper.getDescendants(address, "AddressLine").FirstOrDefault() != null)
                                            ospite.AddressLine = XMLHelper.getDescendants(address, "AddressLine").First().Value.ToUpper();
                                        if (XMLHelper.getDescendants(address, "CityName").FirstOrDefault() != null)
                                            ospite.CityName = XMLHelper.getDescendants(address, "CityName").First().Value.ToUpper();
                                        if (getDescendants(address, "PostalCode").FirstOrDefault() != null)
                                            ospite.PostalCode = XMLHelper.getDescendants(address, "PostalCode").First().Value.ToUpper();
                                        XElement state = XMLHelper.getDescendants(address, "StateProv").FirstOrDefault();
                                        if (state != null)
                                        {
                                            // A missing StateCode or ProvCode becomes an empty
                                            // string rather than null, and the same holds for the
                                            // country Code below.
                                            ospite.StateCode = XMLHelper.GetAttributeValue(state, "StateCode") == null ? String.Empty : XMLHelper.GetAttributeValue(state, "StateCode").ToUpper();
                                            ospite.ProvCode = XMLHelper.GetAttributeValue(state, "ProvCode") == null ? String.Empty : XMLHelper.GetAttributeValue(state, "ProvCode").ToUpper();

                                        }
                                        XElement nazione = XMLHelper.getDescendants(address, "CountryName").FirstOrDefault();
                                        if (nazione != null)
                                            ospite.CountryNameCode = XMLHelper.GetAttributeValue(nazione, "Code") == null ? String.Empty : XMLHelper.GetAttributeValue(nazione, "Code").ToUpper();

                                    }

                                    // Guest counts and the guarantee card are read again for each
                                    // customer. GuestCount is rebuilt every time from this stay's
                                    // GuestCounts, so it ends with one set of totals, not a sum
                                    // over customers.
                                    XElement resglobalinfo = XMLHelper.getDescendants(hotres, "ResGlobalInfo").FirstOrDefault();
                                    if (resglobalinfo != null)
                                    {
                                        XElement guestcounts = XMLHelper.getDescendants(roomstay, "GuestCounts").FirstOrDefault();
                                        if (guestcounts != null)
                                        {
                                            stay.GuestCount = new GuestCounts();
                                            // Only the exact lowercase text "true" sets IsPerRoom;
                                            // "True" or "1" leave it false.
                                            stay.GuestCount.IsPerRoom = XMLHelper.GetAttributeValue(guestcounts, "IsPerRoom") == "true" ? true : false;
                                            foreach (XElement guestcount in XMLHelper.getDescendants(guestcounts, "GuestCount"))
                                            {

                                                int numero = int.Parse(XMLHelper.GetAttributeValue(guestcount, "Count"));
                                                // AgeQualifyingCode 10 is the OTA adult code, and
                                                // every other or missing code is added to Bambini.
                                                // For example, counts of 2 with code 10 and 1 with
                                                // code 8 give Adulti 2 and Bambini 1.
                                                if (XMLHelper.GetAttributeValue(guestcount, "AgeQualifyingCode") == "10")
                                                    stay.GuestCount.Adulti += numero;
                                                else
                                                    stay.GuestCount.Bambini += numero;
                                            }
                                        }
                                        // The guarantee card is copied only when both Guarantee
                                        // and GuaranteeAccepted exist. PaymentCard and
                                        // CardHolderName are then taken from anywhere in
                                        // ResGlobalInfo, so every customer gets the same card.
                                        XElement guarantee = XMLHelper.getDescendants(resglobalinfo, "Guarantee").FirstOrDefault();
                                        if (guarantee != null)
                                        {
                                            XElement garotiz = XMLHelper.getDescendants(resglobalinfo, "GuaranteeAccepted").FirstOrDefault();
                                            if (garotiz != null)
                                            {
                                                XElement paymentcard = XMLHelper.getDescendants(resglobalinfo, "PaymentCard").FirstOrDefault();
                                                if (paymentcard != null)
                                                {
                                                    ospite.CreditCard = new();
                                                    ospite.CreditCard.CardCode = XMLHelper.GetAttributeValue(paymentcard, "CardCode");
                                                    ospite.CreditCard.CardNumber = XMLHelper.GetAttributeValue(paymentcard, "CardNumber");
                                                    ospite.CreditCard.ExpireDate = XMLHelper.GetAttributeValue(paymentcard, "ExpireDate");
                                                    XElement cardholder = XMLHelper.getDescendants(resglobalinfo, "CardHolderName").FirstOrDefault();
                                                    if (cardholder != null)
                                                        ospite.CreditCard.CardHolderName = cardholder.Value;
                                                }
                                            }
                                        }
                                    }
                                    risposta.Guests.Add(ospite);
                                }
                            }
                        }

                        // Room stays without any ResGuests save nothing: only the not-imported
                        // message goes to the report, and the confirmation may still be sent.
                        if (!hareservation)
                        {
                            #region Company code limitato a Bookingexpert
                            // strappo starts empty and is only ever given text, so this always
                            // appends, adding nothing visible when no message was built.
                            if (strappo != null)
                                Resoconto += strappo;
                            if (swsendhandshake)
                            {
                                SendConfirmationBE(risposta, requestorid);
                            }
                            #endregion
                        }
                        else
                        {
                            #region Company code comune a tutti
                            // The status string picks the provider call. Statuses other than
                            // Reserved, Modify and Cancelled save nothing but still reach the
                            // confirmation below.
                            if (risposta.ResStatus == "Reserved") //Insert
                            {
                                // Each provider call gets the pulled RESId, and swnuoveoperazioni
                                // is passed by ref, so the call may change that shared flag.
                                resoconto += provider.SalvaPrenotazioneBE(risposta, prenotazione.RESId, ref swnuoveoperazioni);
                            }
                            else if (risposta.ResStatus == "Modify") //Update
                            {
                                // A report line is added only when the modification returns true.
                                // It reads the first guest, so Guests must not be empty.
                                if (provider.ModificaPrenotazioneBookingExpert(risposta, prenotazione.RESId, ref swnuoveoperazioni))
                                    resoconto = resoconto + "Modificata prenotazione " + risposta.Guests.First().Surname + " " + risposta.Guests.First().GivenName;
                            }
                            else if (risposta.ResStatus == "Cancelled")//Cancel
                                resoconto += provider.CancellaPrenotazioneBE(risposta, prenotazione.RESId, ref swnuoveoperazioni);
                            // The confirmation is sent after the provider call, whatever that call
                            // returned.
                            if (swsendhandshake)
                            {
                                SendConfirmationBE(risposta, requestorid);
                            }
                            #endregion
                        }
                    }
                    else // nessuna richiesta passata, provvede a trasmettere la lista xchè potrebbero esserci cancellazioni!
                    {
                        // Without RoomStays, only a cancellation is acted on, and the text
                        // CancellaPrenotazioneBE returns here is not appended to the report,
                        // unlike the cancellation above.
                        if (risposta.ResStatus == "Cancelled")//Cancel
                        {
                            provider.CancellaPrenotazioneBE(risposta, prenotazione.RESId, ref swnuoveoperazioni);
                            DateTime? inizio = null, fine = null;
                            provider.getReservationDataBE(prenotazione.RESId, out inizio, out fine);

                            if (swsendhandshake)
                            {
                                SendConfirmationBE(risposta, requestorid);
                            }
                        }
                    }
                }
            }
            return resoconto;
        }
        /// <summary>
        /// Builds one OTA_HotelResNotifRQ acknowledging a pulled reservation and posts it with the
        /// sendconf action. It reads reservation.PullId.RESId, so PullId must have been set from a
        /// HotelReservationID.
        /// </summary>
        private void SendConfirmationBE(HotelReservationResp reservation, string requestorid)
        {
            OTA_HotelResNotifRQ notif = new();
            notif.POS = new();
            notif.POS.Source = new List<SourceType>();
            // The first source, Type 10, carries the BookingExpert user and password fields. The
            // second, Type 4, carries Parametri.CodiceHotel. Both are added in that order.
            RequestorID source = new();
            source.Type = "10";
            source.ID = userbookingexpert;
            source.MessagePassword = pwdbookingexpert;
            notif.POS.Source.Add(new SourceType
            {
                RequestorID = source
            });
            RequestorID sourceogp = new();
            sourceogp.Type = "4";
            sourceogp.ID = Parametri.CodiceHotel;
            notif.POS.Source.Add(new SourceType
            {
                RequestorID = sourceogp
            });
            HotelReservation hotres = new();
            // LastModifyDateTime is echoed back exactly as pulled, next to the pulled requestor ID
            // and RESId.
            hotres.LastModifyDateTime = reservation.LastModifyDateTime;
            hotres.ResGlobalInfo = new();
            hotres.ResGlobalInfo.HotelReservationIDs = new();
            hotres.ResGlobalInfo.HotelReservationIDs.HotelReservationID = new();
            hotres.ResGlobalInfo.HotelReservationIDs.HotelReservationID.ResID_Source = requestorid;
            hotres.ResGlobalInfo.HotelReservationIDs.HotelReservationID.ResID_Value = reservation.PullId.RESId;
            notif.HotelReservations = new() { hotres };
            var ns = "http://www.opentravel.org/OTA/2003/05";
            // The OpenTravel OTA namespace is passed as the serializer's default namespace, so the
            // elements are written in that namespace.
            var xsl = new XmlSerializer(typeof(OTA_HotelResNotifRQ), ns);
            StringWriter textWriter = new StringWriter();
            xsl.Serialize(textWriter, notif);
            textWriter.Flush();
            // ToString still returns the written text after Close, because StringWriter keeps bridator
            // buffer.
            textWriter.Close();
            string invio = Sender.BookingExpertSendRequest(textWriter.ToString(), "sendconf");
        }




        /// <summary>
        /// Converts the availability list first and then sends each converted entry on bridator own
        /// through the single-item overload.
        /// </summary>
        private void TrasmettiDisponibilitaBookingExpert(ObservableCollection<Disponibilita> listadispon)
        {

            // The whole collection is converted once before anything is sent. Each entry is then
            // sent separately, so an exception from one send leaves the later entries unsent.
            List<Disponibilita> listaelaborata = ConvertiListaDisponibilita(listadispon);
            foreach (Disponibilita disp in listaelaborata)
            {
                TrasmettiDisponibilitaBookingExpert(disp);
            }
        }

        #endregion
    }
}
