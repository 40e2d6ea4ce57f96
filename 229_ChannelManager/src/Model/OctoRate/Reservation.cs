/*
 * Plain data shapes: GetRoomTypes carries the inputs of a room-type lookup and RoomType an id and
 * label per result, while Reservation holds a stay with customer, channel and a list of Room
 * entries, each with its own dates, price, pax, units and per-date prices.
 */
using System;
using System.Collections.Generic;

namespace ChannelManager.Model.OctoRate
{
    public class GetRoomTypes
    { 
        public string ApiKey { get; set; }
        public string PropertyId { get; set; }
        public string MultiAccount { get; set; } 
        public string PmsRoomOnly { get; set; }
    }
    public class RoomType
    { 
        public int Id { get; set; }
        public string Label { get; set; }
    }
    public class Reservation
    {
        public string Tipo { get; set; }
        public int IdStruttura { get; set; }
        public int? Channel { get; set; }
        public string ChannelName { get; set; }
        public DateTime StartDate { get; set; }
        public DateTime EndDate { get; set; }
        /// <summary>
        /// IsCancellation and IsPending are strings, not bools, so the text is kept as received and
        /// callers must compare text to decide.
        /// </summary>
        public string IsCancellation { get; set; }
        public string IsPending { get; set; }
        public string BbliverateId { get; set; }
        public string ResId { get; set; }
        public DateTime ResCreationDate { get; set; }
        /// <summary>
        /// Nullable, unlike ResCreationDate, so an unset modification date stays null.
        /// </summary>
        public DateTime? ResModificationDate { get; set; }
        public Customer Customer { get; set; }        
        public List<Room> Rooms { get; set; }
        public string CustomerNote { get; set; }
    }
    public class Room
    {
        public DateTime StartDate { get; set; }
        public DateTime EndDate { get; set; }
        public decimal Price { get; set; }
        public int Pax { get; set; }
        public int RoomTypeId { get; set; }
        public string RoomTypeName { get; set; }
        public int Units { get; set; }
        public List<Price> prices { get; set; }
    }    
}
