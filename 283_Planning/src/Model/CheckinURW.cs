/*
 * Carries the data of one check-in event: structure, voucher, room, guest name, birth date, email,
 * PIN, stay dates and the event time.
 */
using System;

namespace Planning.Model
{
    public class CheckinURW
    {
        public string? IdStruttura { get; set; }
        public string? Voucher { get; set; }
        public string? RoomId { get; set; }
        public string? RoomName { get; set; }
        public string? Cognome { get; set; }
        public string? Nome { get; set; }
        public DateTime? DataDiNascita { get; set; }
        public string? Email { get; set; }
        /// <summary>
        /// An int here, while the check-out record keeps IdPms as a string.
        /// </summary>
        public int IdPms { get; set; }
        public string? Pin { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        public DateTime DataEvento { get; set; }

    }
}
