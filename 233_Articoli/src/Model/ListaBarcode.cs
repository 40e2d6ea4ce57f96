/*
 * One barcode of an article, linked by IdArticolo and optionally to a unit-of-measure record.
 */
using Libreria;

namespace Articoli.Model
{
    public class ListaBarcode : ZENRELORModel
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public string? TipoBarCode { get; set; }
        public string? CodiceBarCode { get; set; }
        public int? IdArticoliUnitaMisure { get; set; }
    }
}
