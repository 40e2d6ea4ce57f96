/*
 * Data holder of an int Id with nullable decimals QuantitaImputata and Evaso.
 */
namespace CreazioneOrdini.Model
{
    public class ListaOrdini
    {
        public int Id { get; set; }
        public decimal? QuantitaImputata { get; set; }
        public decimal? Evaso { get; set; }
    }
}
