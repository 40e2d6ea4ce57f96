/*
 * Builds OTA availability, restriction and reservation-read requests as SOAP XML text, writes each
 * to a millisecond-stamped file under PercorsoTelematici, and hands the file path to the
 * sendtoratetiger.exe program in the working directory's sendtoratetiger folder. For sending,
 * InvioParametriRateTiger turns daily room counts into date runs and sends them through
 * sendAvailRateTiger. If that send reports success, it sends the first selected price list's
 * rates, and then each booking rule through TrasmettiBookingRulesRateTiger. For receiving,
 * RicezionePrenotazioniRateTiger checks the period, createPullRequest builds a password-digest
 * request and runs the program in Pull mode, and readPull acts on what the program prints. All
 * paths read the shared Parametri, Parametriinvio, Parametriricezione, provider and
 * PercorsoTelematici state.
 */
namespace ChannelManager.VVModel;

using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using Libreria;
using ChannelManager.SimpleBooking.ModelDisponibilita;
using System.Security.Cryptography;
using System.Windows;
using System.Xml;
using ChannelManager.DataAccess;
using ChannelManager.Model;
using Controlli;

public partial class ChannelManagerVVM : INotifyPropertyChanged

{
    /// <summary>
    /// Builds one notification for a single Disponibilita holding zero to four AvailStatusMessage
    /// blocks: minimum stay, master stop-sell, closed to arrival and closed to departure, in that
    /// order, each with the next UniqueID. The XML is written to a "br" file, loaded back as an
    /// XmlDocument and sent; the method returns InviaRateTiger's result.
    /// </summary>
    private bool  TrasmettiBookingRulesRateTiger(Disponibilita dispon)
    {
        var result = false;
        var xmldisponibilita = new StringBuilder("<?xml version=\"1.0\" encoding=\"UTF-8\" standalone=\"no\"?>");
        xmldisponibilita.AppendLine("<SOAP-ENV:Envelope xmlns:SOAP-ENV=\"http://schemas.xmlsoap.org/soap/envelope/\">");
        xmldisponibilita.AppendLine("  <SOAP-ENV:Header");
        xmldisponibilita.AppendLine("    xmlns:wsa=\"http://www.w3.org/2005/08/addressing\"");
        xmldisponibilita.AppendLine("    xmlns:wsse=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd\"");
        xmldisponibilita.AppendLine("    xmlns:wsu=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd\">");
        xmldisponibilita.AppendLine("    <PartnerID xmlns=\"http://www.ratetiger.com/rtconnect\">PARTNER_ID</PartnerID>");
        xmldisponibilita.AppendLine("  </SOAP-ENV:Header>");
        xmldisponibilita.AppendLine("  <SOAP-ENV:Body>");
        xmldisponibilita.AppendLine("    <OTA_HotelAvailNotifRQ xmlns=\"http://www.opentravel.org/OTA/2003/05\" EchoToken=\"case14\" MessageContentCode=\"3\" TimeStamp=\"" + string.Format("{0:s}", DateTime.Now) + "\" Version=\"1\">");
        xmldisponibilita.AppendLine("      <AvailStatusMessages HotelCode=\"" + this.Parametri.CodiceHotel + "\" > ");
        int idunique = 1;

        // A null or zero MinimumStay adds no message. For example, MinimumStay 3 emits
        // LengthOfStay Time="3" with SetMinLOS for the Data..DataFine range.
        if (dispon.MinimumStay!=null && dispon.MinimumStay >0)
        {
            xmldisponibilita.AppendLine("        <AvailStatusMessage BookingLimitMessageType=\"SetLimit\">");
            xmldisponibilita.AppendLine("          <StatusApplicationControl End=\""+ dispon.DataFine.ToString("yyyy-MM-dd")+"\" InvTypeCode=\"" + dispon.CodiceTipologia + "\" RatePlanCode=\"" + this.Parametriinvio.ListinoDisponibilita.Descrizione + "\" Start=\"" + dispon.Data.ToString("yyyy-MM-dd") + "\"");
            // Append without a newline puts the closing "/>" on the same line, so the
            // StatusApplicationControl element ends before UniqueID starts.
            xmldisponibilita.Append("/>");
            xmldisponibilita.AppendLine("          <UniqueID ID=\"" + idunique.ToString() + "\" Type=\"16\"/>");
 
            xmldisponibilita.AppendLine("             <LengthsOfStay>");
            xmldisponibilita.AppendLine("                <LengthOfStay TimeUnit=\"Day\" Time =\"" + dispon.MinimumStay  + "\" MinMaxMessageType=\"SetMinLOS\"/>");

            xmldisponibilita.AppendLine("             </LengthsOfStay>");

            xmldisponibilita.AppendLine("        </AvailStatusMessage>");
            // Each emitted block takes the next ID, so a rule with both a minimum stay and a
            // stop-sell gets IDs 1 and 2, and the stop-sell alone would get 1.
            idunique++;
        }
        

        // Any non-null StopSell is sent, so false produces Status="Open" as well as true producing
        // "Close". Only a null StopSell leaves the master restriction out.
        if (dispon.StopSell != null )
        {
            xmldisponibilita.AppendLine("        <AvailStatusMessage BookingLimitMessageType=\"SetLimit\">");
            xmldisponibilita.AppendLine("          <StatusApplicationControl End=\"" + dispon.DataFine.ToString() + "\" InvTypeCode=\"" + dispon.CodiceTipologia + "\" RatePlanCode=\"" + this.Parametriinvio.ListinoDisponibilita.Descrizione + "\" Start=\"" + dispon.Data.ToString() + "\"");
            xmldisponibilita.Append("/>");
            xmldisponibilita.AppendLine("          <UniqueID ID=\"" + idunique.ToString() + "\" Type=\"16\"/>");
            xmldisponibilita.AppendLine("          <RestrictionStatus Restriction=\"Master\" Status=\"" + (dispon.StopSell.GetValueOrDefault() ? "Close" : "Open") + "\"/>");
            xmldisponibilita.AppendLine("        </AvailStatusMessage>");
            idunique++;
        }
   
        // Only an explicit true adds the arrival block; null and false are skipped alike.
        if (dispon.ClosedToArrival == true)
        {
            xmldisponibilita.AppendLine("        <AvailStatusMessage BookingLimitMessageType=\"SetLimit\">");
            xmldisponibilita.AppendLine("          <StatusApplicationControl End=\""+ dispon.DataFine.ToString()+ "\" InvTypeCode=\"" + dispon.CodiceTipologia + "\" RatePlanCode=\"" + this.Parametriinvio.ListinoDisponibilita.Descrizione + "\" Start=\"" + this.Parametriinvio.DataFineAggiornamento.ToString("yyyy-MM-dd") + "\"");
            xmldisponibilita.Append("/>");
            xmldisponibilita.AppendLine("          <UniqueID ID=\"" + idunique.ToString() + "\" Type=\"16\"/>");
            xmldisponibilita.AppendLine("          <RestrictionStatus Restriction=\"Arrival\" Status=\"" + (dispon.StopSell.GetValueOrDefault() ? "Close" : "Open") + "\"/>");
            xmldisponibilita.AppendLine("        </AvailStatusMessage>");
            idunique++;
        }

        if (dispon.ClosedToDeparture == true)
        {
            xmldisponibilita.AppendLine("        <AvailStatusMessage BookingLimitMessageType=\"SetLimit\">");
            xmldisponibilita.AppendLine("          <StatusApplicationControl End=\"" + dispon.DataFine.ToString() + "\" InvTypeCode=\"" + dispon.CodiceTipologia + "\" RatePlanCode=\"" + this.Parametriinvio.ListinoDisponibilita.Descrizione + "\" Start=\"" + this.Parametriinvio.DataFineAggiornamento.ToString("yyyy-MM-dd") + "\"");
            xmldisponibilita.Append("/>");
            xmldisponibilita.AppendLine("          <UniqueID ID=\"" + idunique.ToString() + "\" Type=\"16\"/>");
            xmldisponibilita.AppendLine("          <RestrictionStatus Restriction=\"Departure\" Status=\"" + (dispon.StopSell.GetValueOrDefault() ? "Close" : "Open") + "\"/>");
            xmldisponibilita.AppendLine("        </AvailStatusMessage>");
            idunique++;
        }
        xmldisponibilita.AppendLine("      </AvailStatusMessages>");
        xmldisponibilita.AppendLine("    </OTA_HotelAvailNotifRQ>");
        xmldisponibilita.AppendLine("  </SOAP-ENV:Body>");
        xmldisponibilita.AppendLine("</SOAP-ENV:Envelope>");
        // The ddMMyyyyHHmmssfff stamp gives a 17-digit name, so files written in different
        // milliseconds do not overwrite each other.
        var fileavail = this.PercorsoTelematici + "\\br" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
        var writertemp = new StreamWriter(fileavail);
        writertemp.Write(xmldisponibilita);
        writertemp.Flush();
        writertemp.Close();
        // XmlDocument.Load parses the file just written, so text that is not well-formed XML
        // throws here, before the program is started.
        var doc = new XmlDocument();
        doc.Load(new StreamReader(fileavail));
        return InviaRateTiger(doc, fileavail);
    }

    /// <summary>
    /// Maps each Disponibilita one to one onto a RateTigerAvail, keeping list order and using
    /// Pubblicate as the room count. All entries then go out together in a single availability
    /// file.
    /// </summary>
    private bool TrasmettiDisponibilitaRateTiger(ObservableCollection<Disponibilita> listadispon)
    {
        var lista = new List<RateTigerAvail>();
        foreach (var item in listadispon)
        {
            var company = new RateTigerAvail() { DataInizio = item.Data, DataFine = item.DataFine, NumeroCamere = (int)item.Pubblicate, CodiceTipologia = item.CodiceTipologia };

            lista.Add(company);
        }

        return (sendAvailRateTiger(lista));
    }

    /// <summary>
    /// Each entry becomes one AvailStatusMessage whose BookingLimit is the room count for bridator date
    /// range. UniqueIDs start at 1 for every file. An empty list still produces and sends an
    /// envelope with no messages.
    /// </summary>
    private bool sendAvailRateTiger(List<RateTigerAvail> diponibilita)
    {
        {
            // The "avail" prefix and the millisecond stamp tell these files apart from the "br"
            // and "otapull" files in the same folder.
            var fileavail = PercorsoTelematici + "\\avail" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
            var xmldisponibilita = new StringBuilder("<SOAP-ENV:Envelope xmlns:SOAP-ENV=\"http://schemas.xmlsoap.org/soap/envelope/\">");
            xmldisponibilita.AppendLine("   <SOAP-ENV:Header xmlns:wsa=\"http://www.w3.org/2005/08/addressing\" xmlns:wsu=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd\" xmlns:wsse=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd\">");
            xmldisponibilita.AppendLine("      <PartnerID xmlns=\"http://www.ratetiger.com/rtconnect\">PARTNER_ID</PartnerID>");
            xmldisponibilita.AppendLine("   </SOAP-ENV:Header>");
            xmldisponibilita.AppendLine("   <SOAP-ENV:Body>");
            xmldisponibilita.AppendLine("      <OTA_HotelAvailNotifRQ EchoToken=\"case2\" MessageContentCode=\"1\" TimeStamp=\""+string.Format("{0:s}", DateTime.Now)+"\" Version=\"1\" xmlns=\"http://www.opentravel.org/OTA/2003/05\">");
            xmldisponibilita.AppendLine("          <AvailStatusMessages HotelCode=\"" + this.Parametri.CodiceHotel + "\">");
            int idunique = 1;
            foreach (var dispon in diponibilita)
            {
                // The room count goes straight into BookingLimit, and every message carries the
                // fixed LocatorID 1.
                xmldisponibilita.AppendLine("              <AvailStatusMessage BookingLimit=\"" + dispon.NumeroCamere + "\" LocatorID=\"1\" BookingLimitMessageType =\"SetLimit\">");
                // Start and End are written as yyyy-MM-dd from DataInizio and DataFine, so a
                // one-day run has Start equal to End.
                xmldisponibilita.AppendLine("                  <StatusApplicationControl Start=\"" + dispon.DataInizio.ToString("yyyy-MM-dd") + "\" End=\"" + dispon.DataFine.ToString("yyyy-MM-dd") + "\" InvTypeCode=\"" + dispon.CodiceTipologia + "\"/>");
                xmldisponibilita.AppendLine("                  <UniqueID ID=\"" + idunique.ToString() + "\" Type=\"16\"/>");
                xmldisponibilita.AppendLine("              </AvailStatusMessage>");
                idunique++;
            }

            xmldisponibilita.AppendLine("          </AvailStatusMessages>");
            xmldisponibilita.AppendLine("      </OTA_HotelAvailNotifRQ>");
            xmldisponibilita.AppendLine("   </SOAP-ENV:Body>");
            xmldisponibilita.AppendLine("</SOAP-ENV:Envelope>");
            var writertemp1 = new StreamWriter(fileavail);
            writertemp1.Write(xmldisponibilita);
            writertemp1.Flush();
            writertemp1.Close();
            var doc1 = new XmlDocument();
            doc1.Load(new StreamReader(fileavail));
            return InviaRateTiger(doc1, fileavail);
        }
    }

    /// <summary>
    /// Public entry for sending parameters. It sends availability for the selected room types, then
    /// rates, then booking rules, and each stage runs only if the send before it reports success.
    /// With no room type selected, nothing is sent.
    /// </summary>
    public bool InvioParametriRateTiger()
    {
        bool result = true;
    
        if (this.Parametriinvio.ListaTipologie.Where(x => x.Selezione == true).Count() > 0)
        {
            var idunique = 0;
            var otarequest = new OTA_HotelAvailNotifRQ();
            
            otarequest.POS = null;
            otarequest.UniqueID = null;
            otarequest.AvailStatusMessages.HotelCode = this.Parametri.CodiceHotel;
            otarequest.AvailStatusMessages.AvailStatusMessage = new List<AvailStatusMessageType>();
            var listadisponibilita = new List<RateTigerAvail>();

            // For each selected type, the loop walks every day from DataInizio to DataFine
            // inclusive and groups consecutive days with the same room count into one
            // RateTigerAvail run.
            foreach (var item in this.Parametriinvio.ListaTipologie.Where(x => x.Selezione == true))
            {
                // This first object is replaced at the first day's change of count, before
                // anything is added to the list. Only the runs created inside the loop reach
                // listadisponibilita.
                var rateavail = new RateTigerAvail();

                rateavail.DataInizio = this.Parametriinvio.DataInizio;
                rateavail.DataFine = this.Parametriinvio.DataFine;
                rateavail.NumeroCamere = 0;
                // The -1 sentinel differs from any real count, so the first day always opens a
                // run.
                int precedenti = -1;
                var startdate = Parametriinvio.DataInizio;
                for (var controldate = Parametriinvio.DataInizio; controldate <= Parametriinvio.DataFine; controldate =controldate.AddDays(1))
                {
                    // The count is fetched once per day per type from the price list stored in
                    // Parametriinvio.ListinoDisponibilita. A 30-day period with 3 types therefore
                    // makes 90 provider calls.
                    var camere = provider.CaricaCamereContratto(Parametriinvio.ListinoDisponibilita.Id, item.Id, controldate);
                    // Trace with counts 5, 5, 3 over days 1 to 3. Day 1 opens a run of 5. Day 2
                    // matches and sets End to day 2. Day 3 differs, so it sets the current run's
                    // End to day 2 and opens a run of 3. The result is [1–2: 5] and [3: 3].
                    if ( camere != precedenti)
                    {
                        if (precedenti != -1)
                            rateavail.DataFine = controldate.AddDays(-1);
                        else
                            rateavail.DataFine = controldate;
                        rateavail= new RateTigerAvail();
                        rateavail.DataInizio = controldate;
                        rateavail.DataFine = controldate;
                        rateavail.NumeroCamere = camere;
                        rateavail.CodiceTipologia = item.Codice;
                        precedenti = camere;
                        // The run is listed as soon as it opens, and later equal days only move
                        // rateavail.DataFine.
                        listadisponibilita.Add(rateavail);

                    }
                    else
                        rateavail.DataFine = controldate;
                }

            }
            // Runs for all selected types go out in one availability file.
            if (sendAvailRateTiger(listadisponibilita))
            {
                if (this.Parametriinvio.ListaListini.Where(x => x.Selezione == true).Count() > 0)
                {
                    // Only the first selected price list is used, with the ids of every selected
                    // room type and the same DataInizio..DataFine period.
                    var rates = provider.GetRates(this.Parametriinvio.ListaListini.Where(x => x.Selezione == true).FirstOrDefault().Id,
                        this.Parametriinvio.ListaTipologie.Where(x => x.Selezione == true).Select(x => x.Id).ToList(),
                        this.Parametriinvio.DataInizio, this.Parametriinvio.DataFine);
                    if (sendRateRateTiger(rates))
                    {
                            // Booking rules come from the same first selected list and period.
                            // Each rule is sent as its own request file, one after another.
                            var bookingrules = provider.GetBookingRules(this.Parametriinvio.ListaListini.Where(x => x.Selezione == true).FirstOrDefault().Id,
                            
                            this.Parametriinvio.DataInizio, this.Parametriinvio.DataFine);
                            if (bookingrules.Count > 0)
                            {
                                foreach (var dispon in bookingrules)
                                {
                                    TrasmettiBookingRulesRateTiger( dispon);
                                }

                            }
                        
                    }
                }
            }

        }
        return result;
    }





    /// <summary>
    /// Starts sendtoratetiger.exe with the file path and the "Ari" mode as arguments, without a
    /// window, and waits for it to finish.
    /// </summary>
    private bool InviaRateTiger(XmlDocument doc,string nomefile) {
        var result = true;
        Varie.RiposizionaDirectory();
        System.Diagnostics.Process dicheck = new System.Diagnostics.Process();
        
        dicheck.StartInfo.WorkingDirectory = System.Environment.CurrentDirectory + "\\sendtoratetiger";
        dicheck.StartInfo.FileName = System.Environment.CurrentDirectory + "\\sendtoratetiger\\sendtoratetiger.exe";
        dicheck.StartInfo.UseShellExecute = false;
        dicheck.StartInfo.RedirectStandardOutput = true;
        dicheck.StartInfo.Arguments = nomefile+" Ari";
        dicheck.StartInfo.CreateNoWindow = true;
        dicheck.Start();
        // Standard output is read to the end before WaitForExit. Waiting first could block if the
        // program filled the redirected output pipe.
        var output = dicheck.StandardOutput.ReadToEnd().Replace("\r\n", String.Empty);
        dicheck.WaitForExit();
        
        return result;

    }
    /// <summary>
    /// Reads reservations for the period in Parametriricezione. If either end fails
    /// FunzioniNumeriche.IsNullOrZero, it only shows a message and sends no request.
    /// </summary>
    private void RicezionePrenotazioniRateTiger()
    {
        var respo = this.provider.GetIdRepartoSoggiorno();
        var hotel = Convert.ToInt32(this.Parametri.CodiceHotel);
        var xmlprenotazioni = string.Empty;
        if (FunzioniNumeriche.IsNullOrZero(this.Parametriricezione.DataFine) || FunzioniNumeriche.IsNullOrZero(this.Parametriricezione.DataInizio))
        {
            MessageBox.Show("Impostare un periodo di ricezione valido");

        }
        else {
            // createPullRequest returns what the program printed, and readPull uses that text as a
            // file name or as an error message.
            var nomefile = this.createPullRequest(this.Parametriricezione.DataInizio.Value,this.parametriricezione.DataFine.Value);
            this.readPull(nomefile);
        }
        
    }
    /// <summary>
    /// Writes a WS-Security UsernameToken read request to an "otapull" file, runs the program in
    /// Pull mode and returns its output with CRLFs removed.
    /// </summary>
    private string createPullRequest(DateTime datainizio, DateTime datafine)
    {
        // Calcolo la differenza data anche per messaggi non recenti
         datainizio =datainizio.AddHours(-6);
        // Shifting the start back six hours moves a midnight start to the previous day, because
        // only the date part goes into Start. It also widens delta: days 10 to 12 at midnight give
        // 54 hours, 2.25 days.
        var percfile = this.PercorsoTelematici + @"\otapull" + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml";
        StreamWriter sw = new StreamWriter(percfile);
        Random random = new Random();
        var time = DateTime.Now;
        var created = time.ToString("yyyy-MM-ddThh:mm:ss.fffZ");
        var nonce = Guid.NewGuid().ToString();

        // The digest is taken over the raw nonce bytes, while the Nonce element carries those same
        // bytes in Base64. Both must come from this one array.
        byte[] nonceBytes        = this. CreateNonce();
            // This text must be the same as the Created value, since the receiver recomputes the
            // digest from the Created element. Both use the same time and format.
            byte[] timestampBytes    = System.Text.Encoding.UTF8.GetBytes(time.ToString("yyyy-MM-ddThh:mm:ss.fffZ"));
        byte[] passwordBytes     = System.Text.Encoding.UTF8.GetBytes(this.Parametri.Password);
        // The PasswordDigest is Base64(SHA1(nonce + created + password)), and the bytes must be
        // joined in exactly this order.
        byte[] concatenatedArray      = new byte[nonceBytes.Length + timestampBytes.Length + passwordBytes.Length];
        Array.Copy(nonceBytes, concatenatedArray, nonceBytes.Length);
        Array.Copy(timestampBytes, 0, concatenatedArray, nonceBytes.Length, timestampBytes.Length);
        Array.Copy(passwordBytes, 0, concatenatedArray, nonceBytes.Length + timestampBytes.Length, passwordBytes.Length);
        var sha1    = new SHA1CryptoServiceProvider();
        var hash1 = sha1.ComputeHash(concatenatedArray);

        var passwordDigestBase64 = Convert.ToBase64String(hash1);
        StringBuilder pullrq = new StringBuilder();
        // Convert.ToInt32 rounds to the nearest whole day, so 2.25 days becomes 2, and anything
        // under 2 is raised to 2. The request therefore covers at least two days from Start.
        var delta = Convert.ToInt32((datafine - datainizio).TotalDays);
        if (delta < 2)
            delta = 2;

        pullrq.AppendLine("<soapenv:Envelope xmlns:ser=\"http://service.delivery.reservation.rtc.erevmax.com\" xmlns:soapenv=\"http://schemas.xmlsoap.org/soap/envelope/\">");
        pullrq.AppendLine("<soapenv:Header>");
        pullrq.AppendLine("  <wsse:Security soapenv:mustUnderstand=\"1\" xmlns:wsse=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd\" xmlns:wsu=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd\">");
        pullrq.AppendLine("   <wsse:UsernameToken wsu:Id=\""+Guid.NewGuid().ToString()+"\">");
        pullrq.AppendLine("    <wsse:Username>"+this.parametri.Utente+"</wsse:Username>");
        pullrq.AppendLine("    <wsse:Password Type=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordDigest\">" + passwordDigestBase64+"</wsse:Password>");
        pullrq.AppendLine("    <wsse:Nonce EncodingType=\"http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-soap-message-security-1.0#Base64Binary\">"+Convert.ToBase64String(nonceBytes) + " </wsse:Nonce>");
        pullrq.AppendLine("    <wsu:Created>"+created+"</wsu:Created>");
        pullrq.AppendLine("   </wsse:UsernameToken>");
        pullrq.AppendLine("  </wsse:Security>");
        pullrq.AppendLine(" </soapenv:Header>");
        pullrq.AppendLine(" <soapenv:Body>");
        pullrq.AppendLine("  <ser:OTA_ReadRQ>");
        pullrq.AppendLine("   <ser:POS>");
        pullrq.AppendLine("    <ser:Source>");
        pullrq.AppendLine("     <ser:RequestorID ID=\"PARTNER_ID\"/>");
        pullrq.AppendLine("     <ser:BookingChannel>");
        pullrq.AppendLine("      <ser:CompanyName>All</ser:CompanyName>");
        pullrq.AppendLine("     </ser:BookingChannel>");
        pullrq.AppendLine("    </ser:Source>");
        pullrq.AppendLine("   </ser:POS>");
        pullrq.AppendLine("   <ser:ReadRequests>");
        pullrq.AppendLine("    <ser:HotelReadRequest HotelCode=\"" + this.Parametri.CodiceHotel +"\">");
        // The filter asks for reservations of every status that have not yet been delivered, from
        // Start for Duration days.
        pullrq.AppendLine("     <ser:SelectionCriteria Duration=\""+delta.ToString()+"\" ResStatus=\"All\" SelectionType=\"Undelivered\" Start=\""+datainizio.ToString("yyyy-MM-dd")+"\"/>");
        pullrq.AppendLine("    </ser:HotelReadRequest>");
        pullrq.AppendLine("   </ser:ReadRequests>");
        pullrq.AppendLine("  </ser:OTA_ReadRQ>");
        pullrq.AppendLine(" </soapenv:Body>");
        pullrq.AppendLine("</soapenv:Envelope>");
        sw.Write(pullrq);
        sw.Flush();
        sw.Close();
        // The program is run the same way as in InviaRateTiger, except with the "Pull" mode
        // argument and with its output returned to the caller.
        Varie.RiposizionaDirectory();

        System.Diagnostics.Process dicheck = new System.Diagnostics.Process();

        dicheck.StartInfo.WorkingDirectory = System.Environment.CurrentDirectory + "\\sendtoratetiger";
        dicheck.StartInfo.FileName = System.Environment.CurrentDirectory + "\\sendtoratetiger\\sendtoratetiger.exe";
        dicheck.StartInfo.UseShellExecute = false;
        dicheck.StartInfo.RedirectStandardOutput = true;
        dicheck.StartInfo.Arguments = percfile + " Pull";
        dicheck.StartInfo.CreateNoWindow = true;
        dicheck.Start();
        var output = dicheck.StandardOutput.ReadToEnd().Replace("\r\n", String.Empty);
        dicheck.WaitForExit();
        return output;
    
    }
    /// <summary>
    /// Output beginning with "ERRORE" is shown to the user and stops processing. Any other output
    /// is passed as a file name to the two-argument readPull overload.
    /// </summary>
    private void readPull(string nomefile)
    {
        if (nomefile.StartsWith("ERRORE"))
        {
            MessageBox.Show(nomefile);
               return;

        }
        this.readPull(nomefile,true);
    }

}
