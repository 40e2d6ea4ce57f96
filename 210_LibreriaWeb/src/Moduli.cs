/*
 * Holds one module with a byte id, a description and an optional expiry date; Cliente lists these.
 */
namespace LibreriaWeb
{
    public class Moduli
    {
        public byte Id { get; set; }
        public string? Descrizione { get; set; }
        public DateTime? DataScadenza { get; set; }
    }
}
