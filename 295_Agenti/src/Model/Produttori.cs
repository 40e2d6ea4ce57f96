/*
 * Plain record whose short Id pairs with the short? IdProduttore fields.
 * PrefissoBarCodeTaglieColori is an optional byte.
 */
using Libreria;

namespace Agenti.Model
{
    public class Produttori
    {
        public short Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public byte? PrefissoBarCodeTaglieColori { get; set; }
    }
}
