/*
 * Plain data shapes for a reservation: Reservation holds totals, dates, state, notes, a Booker and
 * a list of Room entries, each with its own check-in and check-out and its own list of per-date
 * Price entries.
 */
using System;
using System.Collections.Generic;

namespace ChannelManager.Model.HotelBB
{
    public class Reservation
    {
        public int id { get; set; }
        public string id_xml { get; set; }
        public int id_channel { get; set; }
        public Decimal TotalPrice { get; set; }
        public DateTime CreationDate { get; set; }
        public DateTime LastChangeDate { get; set; }
        public string State { get; set; }
        public string Notes { get; set; }
        public Booker Booker { get; set; }
        public List<Room> Rooms { get; set; }
    }

    public class Room
    {
        public string id { get; set; }
        public string rate_id { get; set; }
        public int quantity { get; set; }
        public DateTime CheckIn { get; set; }
        public DateTime CheckOut { get; set; }
        public int AdultsNumber { get; set; }
        public int ChildrenNumber { get; set; }
        public decimal RoomPrice { get; set; }
        public string? Notes { get; set; }
        public List<Price> Prices { get; set; }
    }

    public class Price
    {
        /// <summary>
        /// idrate is an int while Room.rate_id is a string, so matching a Price to its room rate
        /// needs a conversion.
        /// </summary>
        public int idrate { get; set; }
        public DateTime date { get; set; }
        public decimal price { get; set; }
    }
}
