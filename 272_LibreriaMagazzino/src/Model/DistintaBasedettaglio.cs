/*
 * Plain flat row with an article's id, code, producer, description, Quantita, ValoreUnitario and
 * unit. It has no change notification or validation, and Quantita is not nullable.
 */
using Libreria;

namespace LibreriaMagazzino.Model
{
    public class DistintaBasedettaglio
    {
        public int IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string ProduttoreArticolo { get; set; }
        public string DescrizioneArticolo { get; set; }
        public decimal Quantita { get; set; }
        public int? IdUnitaMisura { get; set; }
        public decimal? ValoreUnitario { get; set; }
        public string UnitaMisura { get; set; }

    }
}
