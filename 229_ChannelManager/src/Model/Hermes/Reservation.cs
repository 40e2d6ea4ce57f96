/*
 * Plain data shapes for one reservation: Reservation carries stay dates, status, total and
 * mealplan, and holds a list of room entries, each with its own per-date rate entries, plus guest
 * and company records that both extend anagrafe.
 */
using System;
using System.Collections.Generic;

namespace ChannelManager.Model.Hermes
{
    public class Reservation
    {
        public int IdStruttura { get; set; }
        public DateTime arrival { get; set; }
        public DateTime departure { get; set; }
        public DateTime bookingdate { get; set; }
        public DateTime lastmodifydate { get; set; }
        /// <summary>
        /// Unlike lastmodifydate, this one is nullable, so an absent value stays null instead of
        /// reading as DateTime.MinValue.
        /// </summary>
        public DateTime? lastmodifydatefull { get; set; }
        public string hermescode { get; set; }
        public string status { get; set; }
        public string  sourcecode { get; set; }
        public decimal totalamount { get; set; }
        public List<room> rooms { get; set; }
        public string roomrequests { get; set; }        
        public guestinformation guest { get; set; }
        public List<string> annotations { get; set; }
        public company company { get; set; }
        /// <summary>
        /// Nullable so that no meal plan (null) stays distinct from a code of 0.
        /// </summary>
        public int? mealplan { get; set; }
    }

    public class room
    {
        public int code { get; set; }
        public int count { get; set; }
        public int occupancy { get; set; }
        public string? name { get; set; }
        public List<rate> rates { get; set; }
    }

    public class rate
    {
        public int ratecode { get; set; }
        public decimal amount { get; set; }
        public DateTime date { get; set; }
    }

    public class guestinformation : anagrafe
    {
        /// <summary>
        /// All four card fields are marked nullable, so a guest without card data can leave every
        /// one of them unset.
        /// </summary>
        public string? ccholder { get; set; }
        public string? ccnumber { get; set; }
        public string? ccexpiry { get; set; }
        public string? cctype { get; set; }
    }

    public class company: anagrafe
    {
        public int companycode { get; set; }        
    }

    
}
