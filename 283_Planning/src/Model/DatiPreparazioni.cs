/*
 * Holds a resource id with its previous and next preparation texts.
 */
namespace Planning.Model
{
    public class DatiPreparazioni
    {
        public int IdRisorsa { get; set; }
        public string? Precedente { get; set; }
        public string? Successiva { get; set; }
    }
}
