/*
 * Minimal lookup row holding only an integer Id and a Descrizione.
 */
namespace MovimentiMagazzino.Model
{
    public class Centricosto
    {
        public int Id { get; set; }

        public string Descrizione { get; set; }
    }
}
