/*
 * Plain lookup row holding an Id, a text Codice and a Descrizione.
 */
namespace MovimentiMagazzino.Model
{
    public class Portospedizioni
    {
        public int Id { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }
    }
}
