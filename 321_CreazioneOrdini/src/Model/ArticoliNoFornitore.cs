/*
 * Plain data holder for three strings, Produttore, Codice and Descrizione, with no behaviour.
 */
namespace CreazioneOrdini.Model
{
    public class ArticoliNoFornitore
    {
        public string Produttore { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
