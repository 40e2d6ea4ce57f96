/*
 * Plain data shapes: RoomType, Occupancy, Adult and Child describe room and pricing settings, the
 * last three tied to a rate through RateId, Portal holds a portal's credentials, and Reservation
 * holds a booking with guest details, totals, optional card data and lists of rooms, per-day
 * prices and supplements.
 */
using System;
using System.Collections.Generic;

namespace ChannelManager.Model.ParityRate
{
    public class RoomType    
    {
        public int Id { get; set; }
        public int Description { get; set; }
        public int Beds { get; set; }
        public int AdditionalBeds { get; set; }
    }
    
    public class Rate
    {     
    }
    
    public class Occupancy    
    {
        public int Id { get; set; }
        public int RateId { get; set; }
        public int Beds { get; set; }
    }
    
    public class Adult    
    {
        public int Id { get; set; }
        public int RateId { get; set; }
        public int AdditionalBeds { get; set; }
    }
    
    public class Child
    {     
        public int Id { get; set; }
        public int RateId { get; set; }
        public int from { get; set; }
        public int to { get; set; }
        public int AdditionalBeds { get; set; }  
    }
    
    public class Portal
    {
        public int Id { get; set; }
        public string Description { get; set; }
        public string PortalUsername { get; set; }
        public string PortalPassword { get; set; }
    }

    public class Reservation
    {
        public string Id { get; set; }
        public int PortalId { get; set; }
        /// <summary>
        /// Like the other non-nullable DateTime fields here, dlm reads DateTime.MinValue when the
        /// source leaves it unset.
        /// </summary>
        public DateTime dlm { get; set; }
        public DateTime Checkin { get; set; }
        public DateTime Checkout { get; set; }
        public DateTime Creation_date { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string Address { get; set; }
        public string City { get; set; }
        public string ZipCode { get; set; }
        public string Country { get; set; }
        public string Telephone { get; set; }
        public string Email { get; set; }
        public int NRooms { get; set; }
        public int Persons { get; set; }
        public int Children { get; set; }
        public decimal Price { get; set; }
        public decimal Prepaid { get; set; }
        public string Currencycode { get; set; }
        public string PaymentType { get; set; }
        public int Shop { get; set; }
        public string Notes { get; set; }
        public string Offer { get; set; }
        public string Status { get; set; }
        /// <summary>
        /// CanCancel is nullable text, not a bool, so a missing value, an empty string and any
        /// wording the channel sends all stay distinct.
        /// </summary>
        public String? CanCancel { get; set; }
        /// <summary>
        /// Nullable decimal: null means no value was given, as opposed to an amount of 0.
        /// </summary>
        public decimal? ImpPulizia { get; set; }
        public string? CancelByDetail { get; set; }
        /// <summary>
        /// CcData, DayPrice and Supplement are all marked nullable, so a reservation without card
        /// data, per-day prices or supplements may leave them null rather than empty.
        /// </summary>
        public CCData? CcData { get; set; }
        public List<Room> Rooms { get; set; }
        public List<DayPrice>? DayPrice { get; set; }
        public List<Supplement>? Supplement { get; set; }
        /// <summary>
        /// Kept as a string rather than a decimal, so the value is stored as received and must be
        /// parsed before any arithmetic.
        /// </summary>
        public string VirtualCreditCardBalance { get; set; }
    }

    public class CCData
    {
        public string CcCode { get; set; }
        public string CcNumber { get; set; }
        public string CcExpireDate { get; set; }
        public string CcHolder { get; set; }
    }
    
    public class DayPrice    
    {
        /// <summary>
        /// RoomId is a string here and in Supplement, so per-day prices and supplements can be
        /// grouped by room through that same text.
        /// </summary>
        public string RoomId { get; set; }
        /// <summary>
        /// Day is nullable, so a price entry can exist without a date.
        /// </summary>
        public DateTime? Day { get; set; }
        public decimal Price { get; set; }
        public decimal ChildrenPrice { get; set; }
        public decimal ExtraAdultsPrice { get; set; }
        public string? RoomDescription { get; set; }
        public string? PortalRoomDescription { get; set; }
    }

    public class Supplement
    { 
        public string RoomId { get; set; }
        public string Description { get; set; }
        public int RoomsQuantity { get; set; }
        public decimal Price { get; set; }
        public int Number { get; set; }
        public int Type { get; set; }
        public int Persons { get; set; }
    }
}
