/*
 * Exchanges booking data with the hotel channel through XML request files. Most operations build a
 * request carrying the configured username, password and property code, save it under
 * PercorsoTelematici, and hand the file path to SendHotelBB, which runs an external sender program
 * and returns the response XML. RichiediTipologieHotelsBB links the channel's room types to local
 * room types through a dialog. RicezionePrenotazioniHotelBB and CaricaManualeHotelBB feed
 * reservation responses to readHotelBBReservation, which saves or removes them through provider.
 * The two Trasmetti methods compress day-by-day availability or prices into date ranges before
 * sending them, and all methods share view-model state such as Parametri, provider, Resoconto and
 * swnuoveoperazioni.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using ChannelManager.Model.HotelBB;
using Controlli;
using Libreria;
using LibreriaWS;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Threading;
using System.Windows;
using System.Xml;
using System.Xml.Linq;
using ChannelManager.WPF;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Requests the channel's room-type configuration and walks every RoomType in the response,
        /// opening the selection dialog on this view model for each one so the user can pick the
        /// local room type to link. A true dialog result records the link, a false result abandons
        /// the whole loop, and any other result moves on to the next room type.
        /// </summary>
        public void RichiediTipologieHotelsBB()
        {
            // The file name is fixed, so each configuration request overwrites the previous one on
            // disk.
            string nomefile = PercorsoTelematici + "\\gettipolBB.xml";
            XmlDocument xmldoc = new XmlDocument();
            XmlDeclaration dcl = xmldoc.CreateXmlDeclaration("1.0", "UTF-8", null);
            XmlElement root = xmldoc.CreateElement("ConfigurationRequest");
            xmldoc.AppendChild(root);

            XmlElement element1 = xmldoc.CreateElement("Username");
            element1.InnerText = Parametri.Utente;
            root.AppendChild(element1);
            XmlElement element2 = xmldoc.CreateElement("Password");
            element2.InnerText = Parametri.Password;
            root.AppendChild(element2);
            XmlElement element3 = xmldoc.CreateElement("PropertyCode");
            element3.InnerText = Parametri.CodiceHotel;
            root.AppendChild(element3);
            xmldoc.Save(nomefile);
            // The request file must be saved before this call, since SendHotelBB receives only its
            // path.
            var xmlResp = XDocument.Parse(SendHotelBB(nomefile));
            int codiceHotel = Convert.ToInt32(Parametri.CodiceHotel);

            // The fields set below hold the current channel room type while its dialog is open;
            // IdTipologiaScelta is cleared so a choice from an earlier room type is not reused.
            foreach (var item in xmlResp.getExactDescendants("RoomType"))
            {
                CodTipoChannel = item.getAttributeValue("id");
                CodiceTipologia = "";
                DescrizioneTipologia = item.getDescendantValue("Description");
                
                // Apro la form per chidere la scelta della tipologia
                IdTipologiaScelta = null;
                WPFChannelManagerTipologie ef = new WPFChannelManagerTipologie(this);
                bool? risp = ef.ShowDialog();
                // A true result means the user confirmed a choice; the local type is looked up by
                // IdTipologiaScelta, and if no type matches, nothing is recorded for this room
                // type.
                if (risp == true)
                {
                    Tipologierisorse tsc = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                    if (tsc != null)
                    {
                        // When the local type has no channel-manager id yet, or its id equals
                        // IdTipologia, the code goes into the main CodiceChannelManager field and
                        // replaces any earlier value there.
                        if (FunzioniNumeriche.IsNullOrZero(tsc.IdChannelManager) || tsc.IdChannelManager == IdTipologia)
                            tsc.CodiceChannelManager = CodTipoChannel;
                        else
                        {
                            // Otherwise the code is kept as an extra link. It is skipped if one of
                            // the four extra slots already holds it, and otherwise written to the
                            // first empty slot. With all four slots filled, the code is dropped
                            // without notice.
                            if (!(tsc.CodiceChannelManager1 == CodTipoChannel || tsc.CodiceChannelManager2 == CodTipoChannel
                               || tsc.CodiceChannelManager3 == CodTipoChannel || tsc.CodiceChannelManager4 == CodTipoChannel))
                            {
                                if (FunzioniNumeriche.IsNullOrZero(tsc.CodiceChannelManager1))
                                    tsc.CodiceChannelManager1 = CodTipoChannel;
                                else if (FunzioniNumeriche.IsNullOrZero(tsc.CodiceChannelManager2))
                                    tsc.CodiceChannelManager2 = CodTipoChannel;
                                else if (FunzioniNumeriche.IsNullOrZero(tsc.CodiceChannelManager3))
                                    tsc.CodiceChannelManager3 = CodTipoChannel;
                                else if (FunzioniNumeriche.IsNullOrZero(tsc.CodiceChannelManager4))
                                    tsc.CodiceChannelManager4 = CodTipoChannel;
                            }
                        }
                    }

                    // Skips the false check below, so a confirmed choice moves straight to the
                    // next room type.
                    continue;
                }

                // A false result returns before AggiornaConfigurazione. Links already changed in
                // Parametri.ListaTipologie stay in memory, but the final update is not run. A null
                // result falls through and the loop continues.
                if (risp == false)
                    return;
            }

            // Reached only when no dialog in the loop returned false.
            AggiornaConfigurazione(32);
        }

        /// <summary>
        /// Processes a reservation response saved on disk in the same way as a live download,
        /// without sending any request.
        /// </summary>
        internal void CaricaManualeHotelBB(string nomefile)
        {
            XDocument document;
            document = XDocument.Load(nomefile);
            readHotelBBReservation(document);
        }

        /// <summary>
        /// Asks the channel for reservations changed since Parametriricezione.DataInizio and
        /// applies them to the local data. Any error is reported in a message box instead of
        /// propagating to the caller.
        /// </summary>
        public void RicezionePrenotazioniHotelBB()
        {
            //Evita problemi nelle conversioni da decimale a stringa
            string dceimalsep = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator;
            // readHotelBBReservation parses prices with decimal.Parse under the current culture.
            // With a comma separator, a value such as 120.50 would be misread; forcing the dot
            // makes it parse as 120.5. The finally block puts the original separator back even
            // when the request fails.
            Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = ".";
            string nomefile;
            try
            {
                // The name carries the current timestamp down to the second, so requests made in
                // different seconds get separate files.
                nomefile = PercorsoTelematici + "\\GetreservationBB" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
                XmlDocument xmldoc = new XmlDocument();
                XmlElement root = xmldoc.CreateElement("ReservationRetrievalRequest");
                xmldoc.AppendChild(root);
                XmlElement element1 = xmldoc.CreateElement("Username");
                element1.InnerText = Parametri.Utente;
                root.AppendChild(element1);
                XmlElement element2 = xmldoc.CreateElement("Password");
                element2.InnerText = Parametri.Password;
                root.AppendChild(element2);
                XmlElement element3 = xmldoc.CreateElement("PropertyCode");
                element3.InnerText = Parametri.CodiceHotel;
                root.AppendChild(element3);
                XmlElement element4 = xmldoc.CreateElement("LastChange");

                // The literal T is not a format specifier and is written as is. The result is
                // day-month-year, then a T, then hours, minutes and seconds. A null DataInizio
                // throws here and ends up in the catch below.
                element4.InnerText = Parametriricezione.DataInizio.Value.ToString("dd-MM-yyyyTHH:mm:ss");
                root.AppendChild(element4);
                xmldoc.Save(nomefile);
                // Parsing and storage run inside the try. A malformed response or a failed save is
                // therefore reported by the message box, and the reservations after the failing
                // one are not processed.
                XDocument xmlResp = XDocument.Parse(SendHotelBB(nomefile));

                readHotelBBReservation(xmlResp);
            }
            catch (Exception ex)
            {
                MessageBox.Show("Errore durante la richiesta di nuove prenotazioni" + ex.Message);
            }
            finally
            {
                Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = dceimalsep;
            }
            //Ripristino pochè è una variabile globale
        }

        /// <summary>
        /// Turns each Reservation under the first exact Reservations element into a Reservation
        /// object. Depending on its State, the reservation is saved, replaced or cancelled through
        /// provider, and every returned message is appended to Resoconto. Only reservations that
        /// have a Booker element are read at all, since all of the work sits inside that branch.
        /// </summary>
        private void readHotelBBReservation(XDocument response)
        {
            var resList = response.getExactDescendants("Reservations").FirstOrDefault();
            foreach (var item in resList.getDescendants("Reservation"))
            {
                Reservation reservation = new Reservation();
                XElement booker = item.getDescendants("Booker").FirstOrDefault();
                if (booker != null)
                {
                    reservation.Booker = new Booker();

                    reservation.Booker.Address = booker.getDescendantValue("Address");
                    reservation.Booker.Cap = booker.getDescendantValue("Cap");
                    // The credit card block is optional; without it, Booker.CreditCard is not
                    // created here.
                    XElement ccard = booker.getDescendants("CreditCard").FirstOrDefault();
                    if (ccard != null)
                    {
                        reservation.Booker.CreditCard = new CreditCard();
                        reservation.Booker.CreditCard.Expiration = ccard.getDescendantValue("Expiration");
                        reservation.Booker.CreditCard.Name = ccard.getDescendantValue("Name");
                        reservation.Booker.CreditCard.Number = ccard.getDescendantValue("Number");
                        reservation.Booker.CreditCard.SecurityCode = ccard.getDescendantValue("SecurityCode");
                        reservation.Booker.CreditCard.Expiration = ccard.getDescendantValue("Expiration");
                    }
                    reservation.Booker.CountryIsoCode = booker.getDescendantValue("CountryIsoCode");
                    reservation.Booker.Email = booker.getDescendantValue("Email");
                    reservation.Booker.Name = booker.getDescendantValue("Name");
                    reservation.Booker.Notes = booker.getDescendantValue("Notes");
                    reservation.Booker.Surname = booker.getDescendantValue("Surname");
                    reservation.Booker.Telephone = booker.getDescendantValue("Telephone");
                    reservation.CreationDate = DateTime.Parse(item.getDescendantValue("CreationDate"));
                    reservation.id = int.Parse(item.getAttributeValue("id"));
                    reservation.id_channel = int.Parse(item.getAttributeValue("id_channel"));
                    // A booker named GENIUS, in any letter case, forces the channel id to 9999
                    // instead of the value from the attribute.
                    if (reservation.Booker.Name.ToUpper() == "GENIUS")
                        reservation.id_channel = 9999;
                    reservation.id_xml = item.getAttributeValue("id_xml");
                    reservation.LastChangeDate = DateTime.Parse(item.getDescendantValue("LastChangeDate"));
                    reservation.Notes = item.getDescendantValue("Notes");

                    // Each Room becomes a Room object. Counts, dates and price are parsed
                    // strictly, so a malformed value throws and ends the processing of the
                    // remaining reservations.
                    XElement rooms = item.getExactDescendants("Rooms").FirstOrDefault();
                    if (rooms != null)
                    {
                        var roomSeq = rooms.getDescendants("Room");
                        reservation.Rooms = new List<Room>();
                        foreach (var room in roomSeq)
                        {
                            Room room1 = new Room();
                            room1.AdultsNumber = int.Parse(room.getDescendantValue("AdultsNumber"));
                            room1.CheckIn = DateTime.Parse(room.getDescendantValue("CheckIn"));
                            room1.CheckOut = DateTime.Parse(room.getDescendantValue("CheckOut"));
                            room1.ChildrenNumber = int.Parse(room.getDescendantValue("ChildrenNumber"));
                            room1.id = room.getAttributeValue("id");
                            room1.rate_id = room.getAttributeValue("rate_id");
                            room1.Notes = room.getDescendantValue("Notes");
                            // decimal.Parse follows the current culture, which
                            // RicezionePrenotazioniHotelBB sets to a dot decimal separator before
                            // calling here.
                            room1.RoomPrice = decimal.Parse(room.getDescendantValue("RoomPrice"));

                            reservation.Rooms.Add(room1);
                        }
                    }

                    // For example, rooms checking in today and yesterday give a count of 0 and the
                    // reservation is skipped, while a single room checking in tomorrow is enough
                    // to keep it. The check runs before State is read, so cancellations of such
                    // reservations are skipped as well.
                    if (reservation.Rooms.Count(x => x.CheckIn > DateTime.Today) == 0)
                    {
                        // Salto le prenotazioni che hanno tutte le camere con checkin non successivo a oggi
                        continue; 
                    }

                    reservation.State = item.getDescendantValue("State");
                    reservation.TotalPrice = decimal.Parse(item.getDescendantValue("TotalPrice"));
                    // States other than new, modified and cancelled are ignored. A modification is
                    // applied as a deletion by id_xml followed by a fresh save, so the stored
                    // booking is rebuilt from the received data. Both calls add to Resoconto and
                    // receive swnuoveoperazioni by reference.
                    switch (reservation.State)
                    {
                        case "new":
                            Resoconto += provider.SalvaPrenotazioneHotelBB(reservation, StrutturaCorrente.Id, ref swnuoveoperazioni);
                            break;
                        case "modified":
                            Resoconto += provider.CancellaPrenotazioneHotelBB(reservation.id_xml, ref swnuoveoperazioni);
                            Resoconto += provider.SalvaPrenotazioneHotelBB(reservation, StrutturaCorrente.Id, ref swnuoveoperazioni);
                            break;
                        case "cancelled":
                            Resoconto += provider.CancellaPrenotazioneHotelBB(reservation.id_xml, ref swnuoveoperazioni);
                            break;
                    }
                }
            }
        }

        /// <summary>
        /// Runs the external sendtohotelbb program from the sendtohotelbb folder under the current
        /// directory, passing the request file path as its only argument, and returns the response
        /// XML as a string.
        /// </summary>
        private string SendHotelBB(string nomefile)
        {
            bool shell = true;
            Varie.RiposizionaDirectory();

            Process p = new Process();
            p.StartInfo.WorkingDirectory = Environment.CurrentDirectory + "\\sendtohotelbb";
            p.StartInfo.FileName = Environment.CurrentDirectory + "\\sendtohotelbb\\sendtohotelbb.exe";
            p.StartInfo.UseShellExecute = false;
            p.StartInfo.RedirectStandardOutput = true;
            p.StartInfo.ArgumentList.Add(nomefile);
            p.StartInfo.CreateNoWindow = true;
            p.Start();
            // Standard output is read to the end before WaitForExit, because waiting first could
            // block if the program fills the output pipe. Line breaks are removed so that only the
            // output text itself remains.
            string output = p.StandardOutput.ReadToEnd().Replace("\r\n", string.Empty);
            p.WaitForExit();


            XmlDocument response = new XmlDocument();
            // XmlDocument.Load with a string treats it as a file path or URL. The program's output
            // is therefore used as the location of the response, not as the XML itself, and a load
            // failure throws to the caller.
            response.Load(output);
            return response.InnerXml;
        }

        /// <summary>
        /// Sends availability for the room types in dispon that have a channel code, as one
        /// RoomType element per run of dates, taken in date order, that share the same residue.
        /// When bookingrules is given, only its room type is sent, and each of its periods also
        /// carries the rate restrictions from bookingrules. Returns the success flag read from the
        /// response.
        /// </summary>
        private bool TrasmettiDisponibilitaHotelBB(ObservableCollection<Disponibilita> dispon, Disponibilita bookingrules)
        {
            string nomefile = PercorsoTelematici + "\\sendavailBB" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            XmlDocument xmldoc = new XmlDocument();
            XmlDeclaration dcl = xmldoc.CreateXmlDeclaration("1.0", "UTF-8", null);
            XmlElement root = xmldoc.CreateElement("AvailabilityUpdateRequest");
            xmldoc.AppendChild(root);
            XmlElement element1 = xmldoc.CreateElement("Username");
            element1.InnerText = Parametri.Utente;
            root.AppendChild(element1);
            XmlElement element2 = xmldoc.CreateElement("Password");
            element2.InnerText = Parametri.Password;
            root.AppendChild(element2);
            XmlElement element3 = xmldoc.CreateElement("PropertyCode");
            element3.InnerText = Parametri.CodiceHotel;
            root.AppendChild(element3);

            XmlElement element5 = xmldoc.CreateElement("RoomTypes");
            root.AppendChild(element5);
            var tipolody = dispon.Select(x => x.IdTipologieRisorse).Distinct();
            List<Disponibilita> archrec = new List<Disponibilita>();
            foreach (int tipologia in tipolody)
            {
                // Room types without a channel code are left out entirely, so they produce no runs
                // and no XML.
                if (string.IsNullOrEmpty(provider.GetCodiceChannelBB(tipologia)))
                    continue;

                // The -1 start makes the first day of each type open a run whenever its residue
                // differs from -1.
                int residuo = -1;
                var _tempDisp = new Disponibilita();
                foreach (Disponibilita item in dispon.Where(x => x.IdTipologieRisorse == tipologia).OrderBy(x => x.Data))
                {
                    // A change of residue opens a new run, while an equal residue only extends the
                    // current run's DataFine. For example, residues 5, 5, 3 on three days give two
                    // runs: the first two days at 5 and the third day at 3.
                    if (item.Residue != residuo)
                    {
                        residuo = item.Residue.Value;
                        _tempDisp = new Disponibilita();
                        _tempDisp.Residue = item.Residue;
                        _tempDisp.IdTipologieRisorse = item.IdTipologieRisorse;
                        _tempDisp.Data = item.Data;
                        _tempDisp.DataFine = item.Data;
                        archrec.Add(_tempDisp);
                    }
                    else
                        _tempDisp.DataFine = item.Data;
                }
            }

            // Room types are taken again from the runs, so only types that passed the channel-code
            // check remain. With bookingrules, the list is narrowed to that single type, and
            // availability for the other types in dispon is not sent.
            tipolody = archrec.Select(x => x.IdTipologieRisorse).Distinct();
            if (bookingrules != null)
                tipolody = tipolody.Where(x => x == bookingrules.IdTipologieRisorse);

            foreach (int tipologia in tipolody)
            {
                foreach (var item in archrec.Where(x => x.IdTipologieRisorse == tipologia))
                {
                    // Each run gets its own RoomType element, so a type with three runs appears
                    // three times, each time holding one Period.
                    XmlElement element6 = xmldoc.CreateElement("RoomType");
                    element5.AppendChild(element6);
                    XmlAttribute element8 = xmldoc.CreateAttribute("id");
                    element8.Value = provider.GetCodiceChannelBB(item.IdTipologieRisorse);
                    element6.Attributes.Append(element8);

                    XmlElement element7 = xmldoc.CreateElement("AvailabilityPeriod");
                    element6.AppendChild(element7);

                    XmlElement element9 = xmldoc.CreateElement("Period");
                    element7.AppendChild(element9);
                    XmlAttribute element101 = xmldoc.CreateAttribute("start");
                    element101.Value = item.Data.ToString("yyyy-MM-dd");
                    XmlAttribute element102 = xmldoc.CreateAttribute("end");
                    element102.Value = item.DataFine.ToString("yyyy-MM-dd");
                    element9.Attributes.Append(element101);
                    element9.Attributes.Append(element102);

                    XmlElement element10 = xmldoc.CreateElement("Availability");
                    element10.InnerText = item.Residue.ToString();
                    element9.AppendChild(element10);

                    // Restrictions are attached only to runs of the bookingrules type. The Rate id
                    // is the channel code of the bookingrules price list.
                    if (bookingrules != null && bookingrules.IdTipologieRisorse == item.IdTipologieRisorse)
                    {
                        XmlElement element11 = xmldoc.CreateElement("Rates");
                        element6.AppendChild(element11);

                        XmlElement element12 = xmldoc.CreateElement("Rate");
                        element11.AppendChild(element12);

                        XmlElement element13 = xmldoc.CreateElement("Period");
                        element7.AppendChild(element13);
                        XmlAttribute element131 = xmldoc.CreateAttribute("start");
                        element131.Value = item.Data.ToString("yyyy-MM-dd");
                        XmlAttribute element132 = xmldoc.CreateAttribute("end");
                        element132.Value = item.DataFine.ToString("yyyy-MM-dd");
                        element13.Attributes.Append(element131);
                        element13.Attributes.Append(element132);

                        // AppendChild moves a node that already has a parent, so this second
                        // Period leaves AvailabilityPeriod and ends up only under Rate.
                        element12.AppendChild(element13);

                        XmlAttribute element14 = xmldoc.CreateAttribute("id");
                        element14.Value = provider.GetCodiceChannelBBListino(bookingrules.IdCtrHotelPrezzi);
                        element12.Attributes.Append(element14);

                        // Each restriction is written only when it has a value, and booleans are
                        // written as lowercase true or false; a null field leaves its element out.
                        if (bookingrules.Closed.HasValue)
                        {
                            XmlElement element15 = xmldoc.CreateElement("Closed");
                            if (bookingrules.Closed == true)
                                element15.InnerText = "true";
                            else
                                element15.InnerText = "false";
                            element13.AppendChild(element15);
                        }

                        if (bookingrules.MinimumStay.HasValue)
                        {
                            XmlElement element16 = xmldoc.CreateElement("MinStay");
                            element16.InnerText = bookingrules.MinimumStay.GetValueOrDefault().ToString();
                            element13.AppendChild(element16);
                        }

                        if (bookingrules.MaxStay.HasValue)
                        {
                            XmlElement element17 = xmldoc.CreateElement("MaxStay");
                            element17.InnerText = bookingrules.MaxStay.GetValueOrDefault().ToString();
                            element13.AppendChild(element17);
                        }

                        if (bookingrules.ClosedToArrival.HasValue)
                        {
                            XmlElement element18 = xmldoc.CreateElement("ClosedArrival");
                            if (bookingrules.ClosedToArrival == true)
                                element18.InnerText = "true";
                            else
                                element18.InnerText = "false";
                            element13.AppendChild(element18);
                        }

                        if (bookingrules.ClosedToDeparture.HasValue)
                        {
                            XmlElement element19 = xmldoc.CreateElement("ClosedDeparture");
                            if (bookingrules.ClosedToDeparture == true)
                                element19.InnerText = "true";
                            else
                                element19.InnerText = "false";
                            element13.AppendChild(element19);
                        }
                    }
                }
            }

            xmldoc.Save(nomefile);
            var xmlresp = XDocument.Parse(SendHotelBB(nomefile));
            // Success is decided only from the ok lookup on the response; the saved request file
            // is not removed here.
            bool swok = (xmlresp.getDescendants("ok")) != null;
            return swok;
        }

        /// <summary>
        /// Sends prices for every selected price list and every room type between
        /// Parametriinvio.DataInizio and DataFine. Days in a row with the same price for a bed
        /// count are collapsed into one RateTigerRate period, and the periods are then posted
        /// grouped by channel room-type code. Returns the success flag read from the response.
        /// </summary>
        private bool TrasmettiPrezziHotelBB()
        {
            var archrec = new ObservableCollection<RateTigerRate>();
            RateTigerRate ri = new RateTigerRate();
            foreach (var listino in Parametriinvio.ListaListini.Where(x => x.Selezione))
            {
                foreach (var tipologia in Parametri.ListaTipologie)
                {
                    // Holds the last price per bed count. It is reset for each price list and room
                    // type, so a period never spans two of them.
                    Dictionary<int, decimal?> dicprezzi = new Dictionary<int, decimal?>();
                    // Both bounds are inclusive, and the loop walks one day at a time.
                    for (DateTime giorno = Parametriinvio.DataInizio; giorno <= Parametriinvio.DataFine; giorno = giorno.AddDays(1))
                    {
                        foreach (var el in Parametriinvio.ListaPrezzi.Where(x => x.Data == giorno && x.IdTipologieRisorse == tipologia.Id && x.IdCtrHotelPrezzi == listino.Id))
                        {
                            // A bed count seen for the first time is stored with its price.
                            // lastprice is then null, so any non-null price differs from it and
                            // opens a new period.
                            dicprezzi.TryGetValue(el.NumeroLetti, out decimal? lastprice);
                            if (lastprice == null)
                            {
                                dicprezzi.Add(el.NumeroLetti, el.Valore);
                            }

                            // A price change starts a new record on that day and remembers the new
                            // price. For example, with prices 100, 100, 120 on three days for one
                            // bed count, day one opens a record at 100, day two only extends it,
                            // and day three opens a record at 120.
                            if (el.Valore != lastprice)
                            {
                                ri = new RateTigerRate();
                                ri.DataInizio = giorno;
                                ri.Listino = provider.GetCodiceChannelBBListino(listino.Id);
                                ri.Tipologia = provider.GetCodiceChannelBB(el.IdTipologieRisorse);
                                ri.Prezzo = el.Valore;
                                ri.NumeroLetti = (short)el.NumeroLetti;
                                dicprezzi[el.NumeroLetti] = el.Valore;
                                archrec.Add(ri);
                            }

                            // Extends the most recently created record to the current day; this is
                            // what turns the 100 record in the example above into a two-day
                            // period.
                            ri.DataFine = giorno;
                        }
                    }
                }
            }

            string nomefile = PercorsoTelematici + "\\sendavailBB" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            XmlDocument xmldoc = new XmlDocument();
            XmlDeclaration dcl = xmldoc.CreateXmlDeclaration("1.0", "UTF-8", null);
            XmlElement root = xmldoc.CreateElement("AvailabilityUpdateRequest");
            xmldoc.AppendChild(root);
            XmlElement element1 = xmldoc.CreateElement("Username");
            element1.InnerText = Parametri.Utente;
            root.AppendChild(element1);
            XmlElement element2 = xmldoc.CreateElement("Password");
            element2.InnerText = Parametri.Password;
            root.AppendChild(element2);
            XmlElement element3 = xmldoc.CreateElement("PropertyCode");
            element3.InnerText = Parametri.CodiceHotel;
            root.AppendChild(element3);
            XmlElement element4 = xmldoc.CreateElement("RoomTypes");
            root.AppendChild(element4);

            // One RoomType element is built per distinct channel code. Bridator rates are sorted by
            // start date so the periods go out in date order.
            var tipolody = archrec.Select(x => x.Tipologia).Distinct().ToList();
            foreach (var tipologia in tipolody)
            {
                XmlElement element5 = xmldoc.CreateElement("RoomType");
                XmlAttribute element6 = xmldoc.CreateAttribute("id");
                element6.Value = tipologia;
                element5.Attributes.Append(element6);

                XmlElement element7 = xmldoc.CreateElement("Rates");
                element5.AppendChild(element7);

                element4.AppendChild(element5);

                var rates = archrec.Where(x => x.Tipologia == tipologia).OrderBy(x => x.DataInizio);
                foreach (var item in rates)
                {
                    XmlElement element8 = xmldoc.CreateElement("Rate");
                    element7.AppendChild(element8);

                    XmlAttribute element9 = xmldoc.CreateAttribute("id");
                    element9.Value = item.Listino;
                    element8.Attributes.Append(element9);

                    XmlElement element10 = xmldoc.CreateElement("Period");
                    element8.AppendChild(element10);
                    XmlAttribute element101 = xmldoc.CreateAttribute("start");
                    element101.Value = item.DataInizio.ToString("yyyy-MM-dd");
                    XmlAttribute element102 = xmldoc.CreateAttribute("end");
                    element102.Value = item.DataFine.ToString("yyyy-MM-dd");
                    element10.Attributes.Append(element101);
                    element10.Attributes.Append(element102);

                    XmlElement element11 = xmldoc.CreateElement("Price");
                    // The price string follows the current culture, so a comma separator is
                    // swapped for a dot: 120,50 is sent as 120.50.
                    element11.InnerText = item.Prezzo.ToString().Replace(',', '.');
                    element10.AppendChild(element11); element5.AppendChild(element7);
                }
            }

            // This request uses the same root name and file-name prefix as the availability
            // request, but carries its data in Rates elements instead of AvailabilityPeriod.
            xmldoc.Save(nomefile);
            var xmlresp = XDocument.Parse(SendHotelBB(nomefile));
            bool swok = (xmlresp.getDescendants("ok")) != null;
            return swok;
        }
    }
}
