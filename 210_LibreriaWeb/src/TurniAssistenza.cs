/*
 * Holds one support shift as a date range with the id of the assigned technician.
 */
namespace LibreriaWeb
{
    public class TurniAssistenza
    {
        public int Id { get; set; }

        public DateTime DallaData { get; set; }

        public DateTime AllaData { get; set; }

        public int Idtecnico { get; set; }
    }
}
