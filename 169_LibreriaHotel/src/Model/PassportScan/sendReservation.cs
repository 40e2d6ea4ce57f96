/*
 * Write-side reservation shape: the same booking, stay and lead-guest fields as Reservation, but
 * with no numeric id and with guests sent in companion, a list of Companion entries, each carrying
 * its own documents, contact and addresses.
 */
using System.Collections.Generic;

namespace LibreriaHotel.Model.PassportScan
{
    public class sendReservation
    {
        public string group_id { get; set; }
        public string pms_reservation_id { get; set; }
        public string booking_code { get; set; }
        public string arrival_date { get; set; }
        public string departure_date { get; set; }
        public int adults { get; set; }
        public int children { get; set; }
        public int daily_rate { get; set; }
        public string first_name { get; set; }
        public string last_name { get; set; }
        public string middle_name { get; set; }
        public string travel_agency { get; set; }
        public string group_name { get; set; }
        public string custom_1 { get; set; }
        public string custom_2 { get; set; }
        public string room_number { get; set; }
        public string room_type { get; set; }
        /// <summary>
        /// Null unless assigned; callers must set it, even to an empty list, before reading it.
        /// </summary>
        public List<Companion> companion { get; set; }
    }
}
