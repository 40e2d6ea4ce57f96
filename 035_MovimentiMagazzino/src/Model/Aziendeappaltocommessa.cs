/*
 * Plain row linked to a parent through IdAziendaAppalto. Cantiere is optional and may be null.
 */
namespace MovimentiMagazzino.Model
{
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }

        public int IdAziendaAppalto { get; set; }

        public string Descrizione { get; set; }

        public int? Cantiere { get; set; }
    }
}
