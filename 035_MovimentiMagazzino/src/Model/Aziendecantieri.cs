/*
 * Plain row with an integer Id, a short IdAzienda key and a Descrizione.
 */
namespace MovimentiMagazzino.Model
{
    public class Aziendecantieri
    {
        public int Id { get; set; }

        public short IdAzienda { get; set; }

        public string Descrizione { get; set; }
    }
}
