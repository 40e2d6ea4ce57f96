/*
 * Serializable booking shapes. A Reservation carries codes, status, amount, three dates and guest
 * details, plus lists of Board, DayPrice and RoomOccupancy items, each naming its room by a
 * string. No constructor creates the lists, so they start null. customer_notes is a StringBuilder
 * rather than a string, so it can be changed in place. The nested classes are plain records with
 * no change notification.
 */
using System;
using System.Collections.Generic;
using System.Text;

namespace ChannelManager.Model.WuBook
{
    [Serializable]
    public class Reservation
    {
        public string reservation_code { get; set; }
        public string status { get; set; }
        public string channel_reservation_code { get; set; }
        public string id_channel { get; set; }
        public decimal amount { get; set; }
        public DateTime date_received { get; set; }
        public DateTime date_arrival { get; set; }
        public DateTime date_departure { get; set; }
        public List<Board> boards { get; set; }
        public List<string> rooms { get; set; }
        public int men { get; set; }
        public int children { get; set; }
        public string customer_city { get; set; }
        public string customer_country { get; set; } // ITA/...
        public string customer_mail { get; set; }
        public string customer_name { get; set; }
        public string customer_surname { get; set; }
        public StringBuilder customer_notes { get; set; }
        public string customer_phone { get; set; }
        public string customer_address { get; set; }// indirizzo completo
        public List<DayPrice> dayprices { get; set; }
        public int booked_rate { get; set; }
        public List<RoomOccupancy> room_occupancies { get; set; }
        public bool Virtual { get; set; }
        public string Annotazioni { get; set; } // per inserirli nel campo note della prenotazione
    }

    [Serializable]
    public class DayPrice
    {
        public string room { get; set; }
        public DateTime data { get; set; }
        public decimal price { get; set; }
    }

    [Serializable]
    public class Board
    {
        public string room { get; set; }
        public string code { get; set; }
    }

    [Serializable]
    public class RoomOccupancy
    {
        public string room { get; set; } // camera
        /// <summary>
        /// An int count, unlike the string room beside it and the string list Reservation.rooms.
        /// </summary>
        public int rooms { get; set; }
        public int occupancy { get; set; } // letti
    }
}
