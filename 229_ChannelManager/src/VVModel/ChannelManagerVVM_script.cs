/*
 * Sends rates, availability and booking rules for the hotel to an OTA-style channel, as part of
 * the view-model. Rates and booking rules go through a SOAP client to a fixed endpoint, using a
 * security header from getSecurityToken and fresh WS-Addressing values. Availability is passed to
 * an external sendtoverticalbooking.exe, whose standard output names the XML response file or
 * reports an error. The methods share Parametri, Parametriinvio, PercorsoTelematici and provider,
 * and they append report or error text to Resoconto. A send counts as successful when the response
 * holds a SuccessType item.
 */
using Controlli;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Xml.Serialization;
using ChannelManager.DataAccess;
using ChannelManager.Model;
using System.ServiceModel;
using LibreriaWS.welbeza;
using Libreria;
using System.Windows;
using System.Xml;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Builds one OTA_HotelRateAmountNotifRQ from the values in Parametriinvio, sends it, and
        /// writes the acknowledgement to a timestamped file. Returns true only if the
        /// acknowledgement contains a SuccessType item. If the call throws, the result is false.
        /// </summary>
        private Boolean TrasmettiPrezziVerticalBooking()
        {

            BasicHttpBinding binding = new BasicHttpBinding();
            EndpointAddress urlservizio = new EndpointAddress("https://pms.com/brimevio/OTA_PMS.php?wsdl");
            OTA_PMS_PortTypeClient wsClient = new OTA_PMS_PortTypeClient(binding, urlservizio);
            var security = new List<XmlElement>();
            var rateAmountMessages = new List<RateAmountMessageType>();


            // WCF accepts endpoint behaviours only before the channel opens, so the inspector is
            // added before the first call.
            wsClient.Endpoint.EndpointBehaviors.Add(new MessageInspectorBehavior());

            int locatore = 0;
            LibreriaWS.welbeza.OTA_HotelRateAmountNotifRQ rateAmountNotify = new OTA_HotelRateAmountNotifRQ();
            rateAmountNotify.RateAmountMessages = new OTA_HotelRateAmountNotifRQRateAmountMessages();
            rateAmountNotify.RateAmountMessages.HotelCode = this.Parametri.CodiceHotel;
            RateAmountMessageType rateAmount = new RateAmountMessageType();
            // Only one rate message is built, so its LocatorID is always "1".
            locatore++;
            rateAmount.LocatorID = locatore.ToString();
            // StatusApplicationControl is created with no fields set, so no dates or room type are
            // sent with the rate.
            rateAmount.StatusApplicationControl = new StatusApplicationControlType();
            var rates = new List<RateAmountMessageTypeRate>();

            RateAmountMessageTypeRate rate = new RateAmountMessageTypeRate();

            var baseguestamounts = new List<RateUploadTypeBaseByGuestAmt>();

            // This first amount carries only Valore and currency, with no guest count or
            // AgeQualifyingCode. The per-guest entries added by the loop follow it.
            RateUploadTypeBaseByGuestAmt baseguestamount = new RateUploadTypeBaseByGuestAmt();
            baseguestamount.AmountAfterTax = FunzioniNumeriche.ToDecimal((decimal?)Parametriinvio.Valore);
            baseguestamount.AmountAfterTaxSpecified = true;
            baseguestamount.CurrencyCode = "EUR";
            baseguestamounts.Add(baseguestamount);
            // Running amount for the per-guest entries. It starts at Valore and is replaced only
            // when Valore2 to Valore4 hold a value.
            decimal ValoreBase=FunzioniNumeriche.ToDecimal((decimal?)Parametriinvio.Valore);


            // Adds ten entries for 1 to 10 guests, each with the current running amount. Example:
            // Valore 100, Valore2 120, Valore3 0, Valore4 150 gives 100, 120, 120, 150, and then
            // 150 for 5 to 10 guests. A zero or missing value keeps the previous amount.
            for (int i = 1; i <= 10; i++)
            {
                if (i == 2 || i == 3 || i == 4)
                {
                    // Reads the property named "Valore2", "Valore3" or "Valore4" by reflection. A
                    // value that is not a decimal becomes null through the as cast, so it is
                    // treated like a missing value.
                    decimal? mv=parametriinvio.GetType().GetProperty("Valore" + i.ToString()).GetValue(parametriinvio, null) as decimal?;
                    if(!FunzioniNumeriche.IsNullOrZero(mv))
                          ValoreBase= mv.Value;
                }
                RateUploadTypeBaseByGuestAmt basegueastamount = new RateUploadTypeBaseByGuestAmt();
                basegueastamount.AgeQualifyingCode = "10";
                basegueastamount.AmountAfterTax = ValoreBase;
                basegueastamount.AmountAfterTaxSpecified = true;
                basegueastamount.CurrencyCode = "EUR";
                basegueastamount.NumberOfGuests = i.ToString();
                baseguestamounts.Add(basegueastamount);
            }

            rate.BaseByGuestAmts = baseguestamounts.ToArray();
            rates.Add(rate);
            rateAmount.Rates = rates.ToArray();

            rateAmountMessages.Add(rateAmount);
            rateAmountNotify.RateAmountMessages.RateAmountMessage = rateAmountMessages.ToArray();
            // The security token is the only element of the WS-Security header.
            security.Add(getSecurityToken());

            SecurityHeaderType securityHeader = new SecurityHeaderType();

            securityHeader.Any = security.ToArray();
            AttributedURI messageid = new AttributedURI();
            // Each request gets a new GUID as its message id.
            messageid.Value = Guid.NewGuid().ToString();
            AttributedURI action = new AttributedURI();
            action.Value = "http://www.myhotel.com/ws/ota";
            EndpointReferenceType rep = new EndpointReferenceType();
            rep.Address = new AttributedURI();
            rep.Address.Value = "http://schemas.xmlsoap.org/ws/2004/12/addressing/role/anonymous";
            AttributedURI reply = new AttributedURI();
            reply.Value = "http://www.myhotel.com/ws/ota/OTA_ReadRQ";
            MessageAcknowledgementType res = new MessageAcknowledgementType();

            try
            {
                wsClient.OTA_HotelRateAmountNotif_Request(securityHeader, ref messageid, ref action, ref rep, ref reply, rateAmountNotify, ref res);
            }
            catch (Exception err)
            {
                // The error is only added to the report and the method goes on. res is then still
                // the empty acknowledgement created above, so its Items are null and the result is
                // false.
                this.Resoconto += err.Message + Environment.NewLine;
            }

            XmlSerializer xs = new XmlSerializer(res.GetType());
            // The path uses two backslashes before the name, and the timestamp is to the second.
            // Two responses in the same second write to the same file, and append false overwrites
            // the first one.
            xs.Serialize(new StreamWriter(PercorsoTelematici + "\\\\responserate" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml", false), res);

            var resres = false;
            // Items can be null, for example after a failed call, and the check keeps that case at
            // false.
            if (res.Items != null)
                foreach (var item in res.Items)
                {
                    if (item is SuccessType)
                    {
                        resres = true;
                        break;

                    }
                }

            return resres;
        }

              /// <summary>
              /// Sends availability for one room type and date range through the external helper.
              /// Returns null when the room type has no channel code. Returns false when the helper
              /// output starts with "ERR". Returns true in every other case, including when nothing
              /// is sent because no type is selected and the scheduler flag is off.
              /// </summary>
              private bool? TrasmettiDisponibilitaVerticalBooking(Disponibilita dispon)
        {
            var esito = true;
            // Ranges longer than 31 days are split once. Example: 1 Jan to 15 Feb (45 days) first
            // sends 1 Jan to 31 Jan as a separate call. It then moves dispon.Data to 31 Jan and
            // sends 31 Jan to 15 Feb below, so 31 Jan is in both sends.
            if (dispon.DataFine.Subtract(dispon.Data).Days > 31)
            {
                var disponaux = new Disponibilita()
                {
                    Data = dispon.Data,
                    IdTipologieRisorse = dispon.IdTipologieRisorse,
                    DataFine = dispon.Data.AddDays(30),
                    Residue = dispon.Residue
                };
                // The result of the recursive call is ignored. The caller's Disponibilita is
                // changed in place by the next line.
                TrasmettiDisponibilitaVerticalBooking(disponaux);
                dispon.Data = dispon.Data.AddDays(30);
            }


            // Sends only when at least one room type is selected or the method runs under the
            // scheduler.
            if (Parametriinvio.ListaTipologie.Where(x => x.Selezione == true).Count() != 0 || this.swscheduler)
            {
                // The helper receives a single pipe-separated argument in this order: command,
                // user, password, hotel code, output folder, start date, end date, channel code,
                // residue. Dates use yyyy-MM-dd.
                string argsost = "senddisp" + "|" + Parametri.Utente + "|" + Parametri.Password + "|" + Parametri.CodiceHotel + "|" + PercorsoTelematici + "|";
                String codchannel = provider.GetCodiceChannel(dispon.IdTipologieRisorse);
                // For licence "1062", room type id 9999 is sent with channel code "JOLLY" in place
                // of the provider lookup.
                if (InfoGlobali.LicenzaUso == "1062" && dispon.IdTipologieRisorse == 9999) codchannel = "JOLLY";
                if (codchannel == null)
                    return null;
                // Spaces in the channel code are replaced by '@' before the code goes into the
                // argument.
                codchannel = codchannel.Replace(' ', '@');
                // For licence "1073", residue for channel code "FAM" is capped at 2. This also
                // changes the caller's object.
                if (InfoGlobali.LicenzaUso == "1073" && codchannel == "FAM" && dispon.Residue > 2) dispon.Residue = 2;
                argsost = argsost + dispon.Data.ToString("yyyy-MM-dd") + "|" + dispon.DataFine.ToString("yyyy-MM-dd") + "|" + codchannel + "|" + dispon.Residue;
                Varie.RiposizionaDirectory();
                Process processezerologo = new Process();
                // Both paths are built from Environment.CurrentDirectory as it is after
                // RiposizionaDirectory.
                processezerologo.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\\eseguibili\\sendtoverticalbooking";
                processezerologo.StartInfo.FileName = Environment.CurrentDirectory + "\\eseguibili\\sendtoverticalbooking\\sendtoverticalbooking.exe";
                processezerologo.StartInfo.UseShellExecute = false;
                processezerologo.StartInfo.RedirectStandardOutput = true;
                // ArgumentList passes the whole pipe-separated string as one argument, with
                // quoting handled by .NET.
                processezerologo.StartInfo.ArgumentList.Add(argsost);
                processezerologo.StartInfo.CreateNoWindow = true;
                processezerologo.Start();
                // Standard output is read to the end before WaitForExit, so a full output pipe
                // cannot block the child while this process waits for it. Line breaks are removed
                // so the text can be used as a file path.
                string output = processezerologo.StandardOutput.ReadToEnd().Replace("\r\n", string.Empty);
                processezerologo.WaitForExit();
                // An error reply starts with "ERR" followed by one separator character, and the
                // message is the text after the first four characters. Under the scheduler it goes
                // to the report, otherwise it is shown in a message box.
                if (output.StartsWith("ERR"))
                {
                    if (swscheduler)
                        this.Resoconto += output.Substring(4) + Environment.NewLine;
                    else
                        System.Windows.MessageBox.Show(output.Substring(4) + Environment.NewLine);

                    return false;
                }
               
                // Any output that is not an error is the path of the helper's XML response file,
                // read here as OTA_HotelInvCountNotifRS.
                XmlSerializer xs = new XmlSerializer(typeof(LibreriaWS.welbeza.OTA_HotelInvCountNotifRS));

                using (FileStream fileStream = new FileStream(output, FileMode.Open))
                {
                    LibreriaWS.welbeza.OTA_HotelInvCountNotifRS res = xs.Deserialize(fileStream) as LibreriaWS.welbeza.OTA_HotelInvCountNotifRS;
                    if (res != null)
                    {
                        foreach (var item in res.Items)
                        {
                            if (item is LibreriaWS.welbeza.SuccessType)
                            {
                                // The report line names the room type: JOLLY for the special case,
                                // otherwise its description looked up by id in
                                // Parametri.ListaTipologie.
                                if (InfoGlobali.LicenzaUso == "1062" && codchannel == "JOLLY")
                                    this.Resoconto += "Inviato " + dispon.Residue + " per la tipologia JOLLY dal " + dispon.Data.ToString("dd/MM/yyyy") + " al " + dispon.DataFine.ToString("dd/MM/yyyy") + Environment.NewLine;
                                else
                                    this.Resoconto += "Inviato " + dispon.Residue + " per la tipologia " + this.parametri.ListaTipologie.Where(x => x.Id == dispon.IdTipologieRisorse).FirstOrDefault().Descrizione + " dal " + dispon.Data.ToString("dd/MM/yyyy") + " al " + dispon.DataFine.ToString("dd/MM/yyyy") + Environment.NewLine;

                                // esito is already true, so a response with no SuccessType still
                                // returns true. That case only differs in having no report line.
                                esito = true;
                                break;
                            }
                        }
                    }
                }
            }
            return esito;
        }

        /// <summary>
        /// Sends the minimum stay and open or close rules of one Disponibilita for its start day
        /// only. It writes the acknowledgement to a timestamped file and returns true if the
        /// acknowledgement contains a SuccessType item.
        /// </summary>
        private Boolean TrasmettiBookingRulesVerticalBooking(Disponibilita dispon)
        {

            BasicHttpBinding binding = new BasicHttpBinding();
            EndpointAddress urlservizio = new EndpointAddress("https://pms.com/brimevio/OTA_PMS.php?wsdl");
            OTA_PMS_PortTypeClient wsClient = new OTA_PMS_PortTypeClient(binding, urlservizio);

            wsClient.Endpoint.EndpointBehaviors.Add(new MessageInspectorBehavior());
            var resres = true;

            LibreriaWS.welbeza.OTA_HotelBookingRuleNotifRQ bookingrulenotif = new OTA_HotelBookingRuleNotifRQ();

            bookingrulenotif.RuleMessages = new OTA_HotelBookingRuleNotifRQRuleMessages();
            bookingrulenotif.RuleMessages.HotelCode = this.Parametri.CodiceHotel;
            bookingrulenotif.RuleMessages.RuleMessage = new OTA_HotelBookingRuleNotifRQRuleMessagesRuleMessage[1];
            bookingrulenotif.RuleMessages.RuleMessage[0] = new OTA_HotelBookingRuleNotifRQRuleMessagesRuleMessage();
            bookingrulenotif.RuleMessages.RuleMessage[0].StatusApplicationControl = new StatusApplicationControlType();
            // Start and End are both set to dispon.Data, so the rules apply to that single day.
            // DataFine is not used.
            bookingrulenotif.RuleMessages.RuleMessage[0].StatusApplicationControl.Start = dispon.Data.ToString("yyyy-MM-dd");
            bookingrulenotif.RuleMessages.RuleMessage[0].StatusApplicationControl.End = dispon.Data.ToString("yyyy-MM-dd");
            // Unlike availability, the channel code is sent as returned by the provider, with no
            // '@' replacement and no JOLLY case.
            bookingrulenotif.RuleMessages.RuleMessage[0].StatusApplicationControl.InvTypeCode = provider.GetCodiceChannel(dispon.IdTipologieRisorse);
            // The array always has four slots, one for each rule kind below. The rules fill it
            // from index 0 in a fixed order, and unused slots stay null. Example: MinimumStay 3
            // and StopSell true, with the other rules unset, give slot 0 a 3-day SetMinLOS, slot 1
            // a Master Close, and slots 2 and 3 null.
            bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules = new BookingRulesTypeBookingRule[4];
            int nbookrule = 0;
            // A minimum stay is sent only when it is set and greater than zero, as a count of
            // days.
            if (dispon.MinimumStay.HasValue && dispon.MinimumStay > 0)
            {
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule] = new BookingRulesTypeBookingRule();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay = new LengthsOfStayType();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay.LengthOfStay = new LengthsOfStayTypeLengthOfStay[1];
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay.LengthOfStay[0] = new LengthsOfStayTypeLengthOfStay();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay.LengthOfStay[0].Time = dispon.MinimumStay.ToString();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay.LengthOfStay[0].TimeUnit = TimeUnitType.Day;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay.LengthOfStay[0].TimeUnitSpecified = true;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay.LengthOfStay[0].MinMaxMessageType = LengthsOfStayTypeLengthOfStayMinMaxMessageType.SetMinLOS;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].LengthsOfStay.LengthOfStay[0].MinMaxMessageTypeSpecified = true;
                nbookrule++;
            }
            // StopSell is sent as a Master restriction: true closes sales and false opens them.
            // When it is null, no rule is added.
            if (dispon.StopSell.HasValue)
            {
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule] = new BookingRulesTypeBookingRule();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus = new BookingRulesTypeBookingRuleRestrictionStatus();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Restriction = RatePlanTypeRestrictionStatusRestriction.Master;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.RestrictionSpecified = true;
                if (dispon.StopSell.Value == true)
                    bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Status = AvailabilityStatusType.Close;
                else
                    bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Status = AvailabilityStatusType.Open;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.StatusSpecified = true;
                nbookrule++;
            }
            // ClosedToArrival is sent as an Arrival restriction, Close when true and Open when
            // false.
            if (dispon.ClosedToArrival.HasValue)
            {
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule] = new BookingRulesTypeBookingRule();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus = new BookingRulesTypeBookingRuleRestrictionStatus();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Restriction = RatePlanTypeRestrictionStatusRestriction.Arrival;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.RestrictionSpecified = true;
                if (dispon.ClosedToArrival.Value == true)
                    bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Status = AvailabilityStatusType.Close;
                else
                    bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Status = AvailabilityStatusType.Open;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.StatusSpecified = true;
                nbookrule++;
            }
            // The Status of this rule comes from ClosedToDeparture. RestrictionSpecified is not
            // set here.
            if (dispon.ClosedToDeparture.HasValue)
            {
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule] = new BookingRulesTypeBookingRule();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus = new BookingRulesTypeBookingRuleRestrictionStatus();
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Restriction = RatePlanTypeRestrictionStatusRestriction.Arrival;
                if (dispon.ClosedToDeparture.Value == true)
                    bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Status = AvailabilityStatusType.Close;
                else
                    bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.Status = AvailabilityStatusType.Open;
                bookingrulenotif.RuleMessages.RuleMessage[0].BookingRules[nbookrule].RestrictionStatus.StatusSpecified = true;
                nbookrule++;
            }


            // Same security header and addressing values as the rate request, with a new message
            // id.
            SecurityHeaderType securityHeader = new SecurityHeaderType();

            securityHeader.Any = new XmlElement[1];
            securityHeader.Any[0] = getSecurityToken();
            AttributedURI messageid = new AttributedURI();
            messageid.Value = Guid.NewGuid().ToString();
            AttributedURI action = new AttributedURI();
            action.Value = "http://www.myhotel.com/ws/ota";
            EndpointReferenceType rep = new EndpointReferenceType();
            rep.Address = new AttributedURI();
            rep.Address.Value = "http://schemas.xmlsoap.org/ws/2004/12/addressing/role/anonymous";
            AttributedURI reply = new AttributedURI();
            reply.Value = "http://www.myhotel.com/ws/ota/OTA_ReadRQ";
            MessageAcknowledgementType ress = new MessageAcknowledgementType();


            // This call has no try block, so a SOAP or network error reaches the caller and no
            // response file is written.
            wsClient.OTA_HotelBookingRuleNotif_Request(securityHeader, ref messageid, ref action, ref rep, ref reply, bookingrulenotif, ref ress);

            XmlSerializer xs = new XmlSerializer(ress.GetType());
            // Same file naming as for rates, with the prefix "responserules".
            xs.Serialize(new StreamWriter(PercorsoTelematici + "\\\\responserules" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml", false), ress);


            // The earlier true is discarded, so only a SuccessType item in the acknowledgement
            // makes the result true.
            resres = false;
            foreach (var item in ress.Items)
            {
                if (item is SuccessType)
                {
                    resres = true;
                    break;

                }
            }


            return resres;
            
         }

    
    }

    



    
}
