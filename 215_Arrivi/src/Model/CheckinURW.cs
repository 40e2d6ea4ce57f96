/*
 * Plain carrier for one guest's check-in data: structure, voucher, room, guest identity, PIN and
 * stay dates.
 */
using System;

namespace Arrivi.Model
{
    public class CheckinURW
    {
        #region Proprietà

        public string IdStruttura { get; set; }
        public string Voucher { get; set; }
        public string RoomId { get; set; }
        public string RoomName { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        /// <summary>
        /// Birth date may be absent. The arrival, departure and event dates are plain DateTime and
        /// default to MinValue when not set.
        /// </summary>
        public DateTime? DataDiNascita { get; set; }
        public string Email { get; set; }
        public int IdPms { get; set; }
        public string Pin { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        public DateTime DataEvento { get; set; }

        #endregion
    }
}
