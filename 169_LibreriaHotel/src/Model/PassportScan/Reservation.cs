/*
 * Read-side reservation model: a Reservation carries booking, stay and lead-guest fields plus
 * customer_reservations, each pairing a Customer with its is_leader flag and checkin_time.
 * Customer in turn holds its latest document, address, contact and privacy flags. ReservationList
 * wraps Reservation items with total, count and Links. Companion, Document, Contact and Address
 * form the nested guest shape that sendReservation uses, where one guest holds lists of documents
 * and addresses rather than one last_ entry of each.
 */
using System.Collections.Generic;

namespace LibreriaHotel.Model.PassportScan
{
    /// <summary>
    /// Reservation as returned by the service. Bridator shape differs from sendReservation: it has a
    /// numeric id and customer_reservations instead of companion.
    /// </summary>
    public class Reservation
    {
        /// <summary>
        /// id is an int while pms_reservation_id is a string; they are separate values, and
        /// GetReservation carries the string one.
        /// </summary>
        public int id { get; set; }
        public string booking_code { get; set; }
        public string arrival_date { get; set; }
        public string departure_date { get; set; }
        public int adults { get; set; }
        public int children { get; set; }
        public string travel_agency { get; set; }
        /// <summary>
        /// daily_rate is an int, so a fractional value cannot be stored in it.
        /// </summary>
        public int daily_rate { get; set; }
        public string group_name { get; set; }
        public string group_id { get; set; }
        public string room_number { get; set; }
        public string room_type { get; set; }
        public string first_name { get; set; }
        public string middle_name { get; set; }
        public string last_name { get; set; }
        /// <summary>
        /// Null until assigned, like the other lists here; an empty list and null are distinct
        /// values.
        /// </summary>
        public List<CustomerReservation> customer_reservations { get; set; }
        public string custom_1 { get; set; }
        public string custom_2 { get; set; }
        public string pms_reservation_id { get; set; }
    }
    public class CustomerReservation
    {
        public Customer customer { get; set; }

        public bool is_leader { get; set; }

        /// <summary>
        /// Typed object, so the value keeps whatever runtime type it was given; test it before
        /// treating it as a string or date.
        /// </summary>
        public object checkin_time { get; set; }
    }

    public class LastDocument
    {
        public string document_type { get; set; }
        public string document_number { get; set; }
        /// <summary>
        /// personal_number is object here and in Document, unlike the string fields beside it, so
        /// it needs a type check before use.
        /// </summary>
        public object personal_number { get; set; }
        public string issue_date { get; set; }
        public string expiration_date { get; set; }
        public string issue_place { get; set; }
        public string issue_province { get; set; }
        public string issue_country { get; set; }
    }

    public class LastAddress
    {
        public string address { get; set; }
        public string city { get; set; }
        public string province { get; set; }
        public string region { get; set; }
        public string zip { get; set; }
        public string country { get; set; }
    }

    public class LastContact
    {
        public string email { get; set; }
        public string phone { get; set; }
    }

    public class PrivacyFlags
    {
        public bool market_research { get; set; }
        public bool third_parties { get; set; }
        public bool loyalty_program { get; set; }
        public bool promotions { get; set; }
        public bool privacy { get; set; }
        public bool email { get; set; }
        public bool mail { get; set; }
        public bool phone { get; set; }
        public bool sms { get; set; }
    }

    /// <summary>
    /// Customer holds a single last_document, last_address and last_contact, while Companion holds
    /// lists; moving data between the two means picking one entry or wrapping one in a list.
    /// </summary>
    public class Customer
    {
        public LastDocument last_document { get; set; }

        public LastAddress last_address { get; set; }

        public LastContact last_contact { get; set; }

        public PrivacyFlags privacy_flags { get; set; }
        public int id { get; set; }
        public string first_name { get; set; }
        /// <summary>
        /// middle_name is object here but string on Reservation, so copying between them needs a
        /// conversion.
        /// </summary>
        public object middle_name { get; set; }
        public string last_name { get; set; }
        public string birth_date { get; set; }
        public string birth_nation { get; set; }
        public string birth_city { get; set; }
        public string birth_province { get; set; }
        public string gender { get; set; }
        public string nationality { get; set; }
        public string bad_recognized { get; set; }
        public string pms_guest_id { get; set; }
        /// <summary>
        /// Nullable, so a missing worker is null rather than 0.
        /// </summary>
        public int? worker_id { get; set; }
    }

    /// <summary>
    /// Guest entry for the write side, with is_leader set on the guest itself rather than on a
    /// wrapper as in CustomerReservation.
    /// </summary>
    public class Companion
    {
        public string pms_guest_id { get; set; }
        public bool is_leader { get; set; }
        public string first_name { get; set; }
        public object middle_name { get; set; }
        public string last_name { get; set; }
        public string birth_date { get; set; }
        public string birth_nation { get; set; }
        public object birth_city { get; set; }
        public object birth_province { get; set; }
        public string gender { get; set; }
        public string nationality { get; set; }
        public List<Document> document { get; set; }
        public Contact contact { get; set; }
        public List<Address> address { get; set; }
    }

    public class Document
    {
        public string document_type { get; set; }
        public string document_number { get; set; }
        public object personal_number { get; set; }
        public string issue_date { get; set; }
        public string expiration_date { get; set; }
        public string issue_place { get; set; }
        public string issue_province { get; set; }
        public string issue_country { get; set; }
    }


    /// <summary>
    /// email and phone are object here, while LastContact types the same fields as string.
    /// </summary>
    public class Contact
    {
        public object email { get; set; }
        public object phone { get; set; }
    }

    public class Address
    {
        public string address { get; set; }
        public string city { get; set; }
        public string province { get; set; }
        public string region { get; set; }
        public string country { get; set; }
        public string zip { get; set; }
    }

    /// <summary>
    /// total and count are kept apart from items, and nothing here ties either to items.Count; read
    /// items for the entries actually present.
    /// </summary>
    public class ReservationList
    {
        public int total { get; set; }
        public int count { get; set; }
        public List<Reservation> items { get; set; }
        public Links _links { get; set; }
    }
    /// <summary>
    /// self, first and last are plain strings with no parsing or validation in this type.
    /// </summary>
    public class Links
    {
        public string self { get; set; }
        public string first { get; set; }
        public string last { get; set; }
    }


}
