/*
 * Carries the data of one check-out event: structure, voucher, room and PMS identifiers, and when
 * it happened.
 */
using System;

namespace Planning.Model
{
    public class CheckOutURW
    {
        public  string? IdStruttura { get; set; }
        public string? Voucher { get; set; }
        public string? RoomId { get; set; }
        public string? IdPms { get; set; }
        public DateTime DataEvento { get; set; }
    }
}
