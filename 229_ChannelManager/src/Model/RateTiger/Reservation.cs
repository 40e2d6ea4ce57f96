/*
 * Plain data shapes: OTA_ResRetrieveRS holds a list of HotelReservation, each with identifiers,
 * guests, a company entry, room stays and a RateResID pull id, while RoomRateType groups RateType
 * entries that carry a unit multiplier, validity dates and a BaseType amount with and without tax.
 */
using System;
using System.Collections.Generic;

namespace ChannelManager.Model.RateTiger
{
    /// <summary>
    /// Inherits every RateResID field and adds only ZENRELORId.
    /// </summary>
    public class DNRID : RateResID
    {
        public int ZENRELORId { get; set; }
    }

    public class RateResID    
    {
        public string UniqueID { get; set; }
        public int Type { get; set; }
        public int RPHId { get; set; }
        public int RESId { get; set; }
        public int RESIdType { get; set; }
    }

    public class UniqueIDType    
    {
        public string Type { get; set; }
        public string ID { get; set; }
    }

    public class RateType    
    {
        public int UnitMultiplier { get; set; }
        public DateTime ExplireDate { get; set; }
        public DateTime EffectiveDate { get; set; }
        public BaseType Base { get; set; }
    }

    public class BaseType    
    {
        public string CurrencyCode { get; set; }
        /// <summary>
        /// Both amounts are kept, so the tax is AmountAfterTax minus AmountBeforeTax, e.g. 110 and
        /// 100 give 10.
        /// </summary>
        public decimal AmountBeforeTax { get; set; }        
        public decimal AmountAfterTax { get; set; }    
    }

    public class RoomRateType    
    {
        public string RoomTypeCode { get; set; }
        public string RatePlanCode { get; set; }
        public int NumberOfUnits { get; set; }
        public string Description { get; set; }
        public List<RateType> Rates { get; set; }
    }

    public class  GuestCounts    
    {
        public bool IsPerRoom { get; set; }
        public int Adulti { get; set; }
        public int Bambini { get; set; }
    }

    public class CreditCard
    {
        /// <summary>
        /// Card expiry stays a string, so bridator format is whatever the channel sends.
        /// </summary>
        public string ExpireDate { get; set; }
        public string CardType { get; set; }
        public string CardNumber { get; set; }
        public string CardCode { get; set; }
        public string CardHolderName { get; set; }
    }
   
    public class HotelReservation
    {
        /// <summary>
        /// Created and modified times are non-nullable, so a missing value reads as
        /// DateTime.MinValue.
        /// </summary>
        public DateTime CreatedTime { get; set; }
        public DateTime ModifiedTime { get; set; }
        public string ResStatus { get; set; }
        /// <summary>
        /// UniqueID here is the small UniqueIDType with string Type and ID, not the string UniqueID
        /// of RateResID.
        /// </summary>
        public UniqueIDType UniqueID { get; set; }
        public List<Guest> Guests { get; set; }
        public Agenzia Company { get; set; }
        public List<RoomStay> RoomStays { get; set; }
        /// <summary>
        /// PullId is typed as RateResID, so it can also hold a DNRID that carries the extra
        /// ZENRELORId.
        /// </summary>
        public RateResID PullId { get; set; }
        //aggiunto l'idstruttura 
        public int IdStruttura { get; set; }

        //aggiungo le note
        public List<string> Note { get; set; }
    }


    public class Addebititampone
    {
        /// <summary>
        /// Holds a date range with an amount, a quantity and a text value for that range.
        /// </summary>
        public DateTime Inizio { get; set; }
        public DateTime Fine { get; set; }
        public Decimal Importo { get; set; }
        public int Quantita { get; set; }
        public String Arrangiamento { get; set; }
    }

    public class Agenzia
    { 
        public int CompanyCode { get; set; }
        public string CompanyName { get; set; }
    }

    public class OTA_ResRetrieveRS
    {
        /// <summary>
        /// Unlike every other member here, this is a public field rather than a property, so code
        /// that reflects only over properties will not see it.
        /// </summary>
        public List<HotelReservation> ReservationList;
    }
}
