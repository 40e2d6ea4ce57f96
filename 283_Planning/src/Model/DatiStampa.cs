/*
 * Holds one line of text for printing, which may be null.
 */
namespace Planning.Model
{
    public class DatiStampa
    {
        public  string? Rigo { get; set; }
    }
}
