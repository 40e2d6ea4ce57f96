/*
 * Plain per-deposit stock summary row keyed by IdArticoloDeposito and Sezionale; Disponibilita is
 * stored as given, not computed here from Esistenza, Ordinato and Impegnato.
 */
using LibreriaMagazzino.Model;

namespace Articoli.Model
{
    public class ListaGiacenze
    {
        public short Sezionale { get; set; }
        public string Deposito { get; set; }
        public decimal? Esistenza { get; set; }
        public decimal? Ordinato { get; set; }
        public decimal? Impegnato { get; set; }
        public decimal? Disponibilita { get; set; }
        public int IdArticoloDeposito { get; set; }
        public GiacenzeCalcolo Giacenza { get; set; }
    }
}
