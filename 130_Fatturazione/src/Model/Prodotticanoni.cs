using System;

namespace Fatturazione.Model
{
    /// <summary>
    /// A fee of a product: amount, discount, billing state ("S" and "N" are not billed) and, for
    /// e-invoicing, the number of documents.
    /// </summary>
    public class Prodotticanoni
    {
        public int Id { get; set; }
        public DateTime Decorrenza { get; set; }
        public decimal? Importo { get; set; }
        public decimal? Sconto { get; set; }
        public string StatoFatturazione { get; set; }
        public int? Quantita { get; set; }
    }
}
