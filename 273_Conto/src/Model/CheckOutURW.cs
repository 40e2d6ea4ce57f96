/*
 * Carries five plain auto-properties with no change notification; DataEvento is a non-nullable
 * DateTime, so it reads DateTime.MinValue until assigned.
 */
using Libreria;
using Newtonsoft.Json;
using System;

namespace Conto.Model
{
    public class CheckOutURW
    {
        public string IdStruttura{ get; set; }
        public string Voucher { get; set; }
        public string RoomId { get; set; }
        public string IdPms { get; set; }
        public DateTime DataEvento { get;set; } 
    }
}
