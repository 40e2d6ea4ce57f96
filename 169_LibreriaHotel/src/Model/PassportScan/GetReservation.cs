/*
 * Request shape naming one reservation by pms_reservation_id, plus an all_customers flag.
 */
namespace LibreriaHotel.Model.PassportScan
{
    public class GetReservation
    {
        public bool all_customers { get; set; }
        public string pms_reservation_id { get; set; }
    }
}
