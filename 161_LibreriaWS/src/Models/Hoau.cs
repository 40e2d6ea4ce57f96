namespace LibreriaWS.Models.Hoau
{
    /// <summary>
    /// An event of the PMS for the HOAU interface (saved by VarieHotel.HoauSaveRequest): the room
    /// of the reservation ReservationId, in the Mode of the change (e.g. UPDATE).
    /// </summary>
    public class Pmsevent
    {
        public string RoomNumber { get; set; }
        public string ReservationId { get; set; }
        public string Mode { get; set; }
    }
}
