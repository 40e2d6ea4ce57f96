/*
 * Data holder of an int Id, a short IdAzienda and a Descrizione string.
 */
namespace CreazioneOrdini.Model
{
    public class Aziendecantieri
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public string Descrizione { get; set; }
    }
}
