/*
 * Holds one holiday period as an id with a start and an end date.
 */
namespace LibreriaWeb
{
    public class Festivita
    {
        public int Id { get; set; }

        public DateTime DallaData { get; set; }

        public DateTime AllaData { get; set; }
    }
}
