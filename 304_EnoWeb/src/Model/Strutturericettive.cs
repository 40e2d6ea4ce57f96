/*
 * A plain data class holding an id, a description and an optional short company id.
 */
namespace EnoWeb.Model
{
    public class Strutturericettive
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public short? IdAzienda { get; set; }
    }
}
