/*
 * A lodging structure with an id, a name and a nullable byte sort order (0–255).
 */
namespace Planning.Model
{
    public class StrutturaRicettiva
    {
        public int Id { get; set; }
        public string? Descrizione { get; set; }
        public byte? Ordine { get; set; }

    }
}
