/*
 * Data holder of Id, IdAziendaAppalto and Descrizione; Cantiere is an int? and may be null.
 */
namespace CreazioneOrdini.Model
{
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public int IdAziendaAppalto { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }
}
