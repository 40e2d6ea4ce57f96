/*
 * Turns a WuBook reservations XML document into Reservation objects and hands each one to the
 * provider to save or cancel, and sends room availability to WuBook as a serialized Avail list.
 * readWuBookReservations walks each Reservation element, fills its scalar fields, nightly prices
 * net of the channel commission and room occupancies, then routes on status and gathers the
 * provider's messages into one report string. TrasmettiDisponibilitaWuBook maps each local room
 * type to its channel id through parametri.ListaTipologie, appends a line per day to the shared
 * Resoconto text and posts everything in a single call. Both rely on state of the partial class:
 * provider, parametri, StrutturaCorrente and swnuoveoperazioni.
 */
using System;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using Libreria;
using Libreria.Database;
using Microsoft.EntityFrameworkCore;
using ChannelManager.Model;
using ChannelManager.DataAccess;
using Libreria.Enumeratori;
using ChannelManager.SimpleBooking;
using ChannelManager.SimpleBooking.ModelPrenotazioni;
using ChannelManager.SimpleBooking.ModelConfermaPrenotazioni;
using ChannelManager.Booking;
using Libreria.DataContext;
using Libreria.Database.SQLSERVER;
using System.Xml.Linq;
using System.IO;
using Controlli;
using Libreria.Database.QUERYDACODICE;
using System.Windows;
using static ChannelManager.VVModel.GestioneTotalsendRates;
using static System.Collections.Specialized.BitVector32;
using ChannelManager.Model.WuBook;
using System.ComponentModel;
using System.ServiceModel;
using System.Web;
using ChannelManager.Siteminder;
using System.CodeDom.Compiler;
namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM: System.ComponentModel.INotifyPropertyChanged
    {

        /// <summary>
        /// Returns the joined outcome messages of the reservations that were saved or cancelled, or
        /// an empty string when the document has no Reservation elements or none of them has a
        /// handled status.
        /// </summary>
        private string readWuBookReservations(XDocument document)
        {



            StringBuilder resoconto = new StringBuilder();

            // When the helper returns null the loop is skipped and nothing is read.
            var reservations = getExactDescendants(document, "Reservation");
            if (reservations != null)
            {
                foreach (var item in reservations)
                {
                    var reservation = new ChannelManager.Model.WuBook.Reservation();
                    // The dot is replaced with a comma before parsing, so "120.50" becomes
                    // "120,50", which decimal.Parse reads as 120.50 under a culture whose decimal
                    // separator is the comma.
                    var amount = getDescendantValue(item, "amount").Replace('.', ',');

                    if (amount != null)
                        reservation.amount = decimal.Parse(amount);

                    reservation.channel_reservation_code = getDescendantValue(item, "channel_reservation_code");

                    var children = getDescendantValue(item, "children");

                    if (children != null)
                        reservation.children = int.Parse(children);

                    reservation.customer_address = getDescendantValue(item, "customer_address");
                    reservation.customer_city = getDescendantValue(item, "customer_city");
                    reservation.customer_country = getDescendantValue(item, "customer_country");
                    reservation.customer_mail = getDescendantValue(item, "customer_mail");
                    reservation.customer_name = getDescendantValue(item, "customer_name");
                    reservation.customer_notes = new StringBuilder();


                    reservation.customer_phone = getDescendantValue(item, "customer_phone");
                    reservation.customer_surname = getDescendantValue(item, "customer_surname");
                    // Arrival, departure and received dates and the Virtual flag are parsed with
                    // no null check, so these elements must be present in each reservation.
                    reservation.date_arrival = DateTime.Parse(getDescendantValue(item, "date_arrival"));
                    reservation.date_departure = DateTime.Parse(getDescendantValue(item, "date_departure"));
                    reservation.date_received = DateTime.Parse(getDescendantValue(item, "date_received"));

                    reservation.Annotazioni = getDescendantValue(item, "Annotazioni");
                    reservation.Virtual = bool.Parse(getDescendantValue(item, "Virtual"));
                    reservation.id_channel = getDescendantValue(item, "id_channel");

                    var bostedRate = getDescendantValue(item, "booked_rate");
                    if (bostedRate != null)

                        reservation.booked_rate = int.Parse(bostedRate);

                    var men = getDescendantValue(item, "men");
                    if (men != null)

                        reservation.men = int.Parse(men);

                    reservation.reservation_code = getDescendantValue(item, "reservation_code");

                    // Room codes are copied from the string children of the first rooms element,
                    // in document order.
                    XElement rooms = getDescendants(item, "rooms").FirstOrDefault();
                    if (rooms != null)
                    {
                        reservation.rooms = new List<string>();
                        var roomsstring = getDescendants(rooms, "string");
                        foreach (var room in roomsstring)
                            reservation.rooms.Add(room.Value);
                    }

                    reservation.status = getDescendantValue(item, "status");
                    ////////////////////dayprices
                    ///
                    reservation.dayprices = new List<DayPrice>();
                    var dayprices = getDescendants(item, "dayprices").FirstOrDefault();
                    // The commission is looked up once per reservation by channel id and applied
                    // to every nightly price below.
                    var commissione = provider.GetCommissione(reservation.id_channel);

                    if (dayprices != null)
                    {
                        var dayprice = getDescendants(dayprices, "DayPrice");
                        foreach (XElement price in dayprice)
                        {
                            DayPrice p = new DayPrice();
                            p.data = DateTime.Parse(getDescendantValue(price, "data"));
                            p.room = getDescendantValue(price, "room");
                            p.price = decimal.Parse(getDescendantValue(price, "price").Replace('.', ','));
                            // The commission is a percentage taken off the price: with price 100
                            // and commission 15 the discount is 15 and the stored price is 85.
                            if (commissione.HasValue)
                            {
                                decimal sconto = p.price * commissione.Value / 100;
                                p.price -= sconto;
                            }
                            reservation.dayprices.Add(p);
                        }
                    }
                    /////////////////////room_occupancies
                    ///
                    var room_occupancies = getDescendants(item, "room_occupancies").FirstOrDefault();
                    // Explicit RoomOccupancy entries in the XML are copied as given, with
                    // occupancy and rooms parsed as integers.
                    if (room_occupancies != null)
                    {
                        reservation.room_occupancies = new List<RoomOccupancy>();
                        var roomoccupancies = getDescendants(room_occupancies, "RoomOccupancy");
                        if (roomoccupancies != null)
                        {
                            foreach (XElement roomoccupancie in roomoccupancies)
                            {
                                RoomOccupancy r = new RoomOccupancy();
                                r.occupancy = int.Parse(getDescendantValue(roomoccupancie, "occupancy"));
                                r.rooms = int.Parse(getDescendantValue(roomoccupancie, "rooms"));
                                r.room = getDescendantValue(roomoccupancie, "room");
                                reservation.room_occupancies.Add(r);
                            }
                        }
                    }
                    else
                    {
                        // Without room_occupancies, one occupancy is built from the first room
                        // code, taking men plus children as its rooms count, e.g. 2 adults and 1
                        // child give 3.
                        var rooms0 = getDescendants(item, "rooms").FirstOrDefault();
                        if (rooms0 != null)
                        {
                            var roomstring = getDescendantValue(rooms0, "string");
                            var roomoccupancy = new RoomOccupancy();
                            roomoccupancy.room = roomstring;
                            roomoccupancy.rooms = reservation.men + reservation.children;
                            reservation.room_occupancies.Add(roomoccupancy);
                        }
                    }
                    // When an occupancy list exists, one more entry is appended for each distinct
                    // room in the nightly prices, with one room and the adult count as occupancy;
                    // prices for room A on three nights and room B on two nights add two entries.
                    if (reservation.room_occupancies != null)
                    {
                        foreach (string key in reservation.dayprices.Select(x => x.room).Distinct())
                        {
                            var roomoccupancy = new RoomOccupancy();
                            roomoccupancy.occupancy = reservation.men;
                            roomoccupancy.room = key;
                            roomoccupancy.rooms = 1;
                            reservation.room_occupancies.Add(roomoccupancy);
                        }
                    }



                    // Status "5" sends the reservation to the provider's cancel routine and status
                    // "1" to its save routine for the current property; any other status is read
                    // but neither saved nor reported. The provider can set swnuoveoperazioni
                    // through the ref argument.
                    switch (reservation.status)
                    {
                        case "5":
                            {
                                resoconto.AppendLine(provider.CancellaPrenotazioneWuBook(reservation, ref swnuoveoperazioni));
                                break;
                            }
                        case "1":
                            {

                                resoconto.AppendLine(provider.SalvaPrenotazioneWuBook(reservation, StrutturaCorrente.Id, ref swnuoveoperazioni) + Environment.NewLine);
                                break;
                            }



                    }

                }
            }

            return resoconto.ToString();

        }

      



        /// <summary>
        /// Builds one Avail per day and room type from the given availability, logs each into
        /// Resoconto and sends the whole list to WuBook in one update call.
        /// </summary>
        private void TrasmettiDisponibilitaWuBook(ObservableCollection<Disponibilita> dispon)
        {
            List<int> tipologie = dispon.Select(x => x.IdTipologieRisorse).Distinct().ToList();
            List<ChannelManager.Model.WuBook.Avail> avails = new List<ChannelManager.Model.WuBook.Avail>();
            //Tipologie
            foreach (int idtipologia in tipologie)
            {
                // Under one specific licence value only the room type with id 29 is sent; with any
                // other licence every type is considered.
                if (Libreria.InfoGlobali.LicenzaUso == "463" && idtipologia != 29)
                    continue;
                else
                {
                    string idtipologiachannel = parametri.ListaTipologie.FirstOrDefault(x => x.Id == idtipologia).IdChannelManager.ToString();
                    // Room types with an empty channel id are skipped, so their days are neither
                    // sent nor logged.
                    if (!string.IsNullOrEmpty(idtipologiachannel))
                    {
                        //Giorni
                        foreach (Disponibilita disp in dispon.Where(x => x.IdTipologieRisorse == idtipologia).OrderBy(x => x.Data))
                        {
                            Model.WuBook.Avail ava = new ChannelManager.Model.WuBook.Avail();
                            ava.Data = disp.Data;
                            ava.Dispon = disp.Residue.ToInt();
                            ava.IdTipologiaChannel = idtipologiachannel;
                            avails.Add(ava);
                            // Each day adds one report line with the remaining units, the type
                            // description and the date in dd/MM/yyyy form.
                            Resoconto = Resoconto + $"Inviato {ava.Dispon.ToString()} per la tipologia {parametri.ListaTipologie.FirstOrDefault(x => x.Id == idtipologia).Descrizione} per la data {ava.Data.ToString("dd/MM/yyyy")}" + Environment.NewLine;
                        }
                    }
                }
            }


            // The list is serialized by XmlSerializer into an in-memory string; the StringWriter's
            // text can still be read after Close, so it is passed to the sender below.
            StringWriter textWriter1 = new StringWriter();
            XmlSerializer xmlSerializer1 = new XmlSerializer(avails.GetType());
            xmlSerializer1.Serialize(textWriter1, avails);
            textWriter1.Flush();
            textWriter1.Close();

            // Hotel code and credentials come from parametri; the serialized Avail list travels as
            // a single XML string.
            LibreriaWS.Sender.WuBookUpdateAvail(parametri.Utente, parametri.Password, parametri.CodiceHotel, textWriter1.ToString());

        }

        /// <summary>
        /// Plain holder of a channel id, an inventory type code and an optional date range whose
        /// From and To may be null.
        /// </summary>
        public class DisponSM
        {
            public string IdChannel { get; set; }
            public string InvTypeCode { get; set; }
            public DateTime? From { get; set; }
            public DateTime? To { get; set; }

        }
    }
}
