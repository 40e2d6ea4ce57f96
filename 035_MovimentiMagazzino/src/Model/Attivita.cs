/*
 * Plain lookup row pairing an Id and a byte-sized Codice with a Descrizione.
 */
namespace MovimentiMagazzino.Model
{
    public class Attivita
    {
        public int Id { get; set; }

        public byte Codice { get; set; }

        public string Descrizione { get; set; }
    }
}
