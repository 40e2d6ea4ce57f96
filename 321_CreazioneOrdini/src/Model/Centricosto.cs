/*
 * Data holder pairing an int Id with a Descrizione string; no behaviour.
 */
namespace CreazioneOrdini.Model
{
    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
