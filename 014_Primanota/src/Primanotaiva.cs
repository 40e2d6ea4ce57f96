/*
 * Holds one VAT line keyed by CodiceIva, with nullable taxable amount, tax and non-deductible
 * shares; Imposta is stored as given and not derived from Imponibile.
 */
namespace Primanota
{
    namespace Model
    {
        public class Primanotaiva
        {
            public string CodiceIva { get; set; }
            public decimal? Imponibile { get; set; }
            public decimal? Imposta { get; set; }
            public decimal? IndetraibilitaIva { get; set; }
            public decimal? IndetraibilitaCosti { get; set; }
            public bool? swStampaBollato { get; set; }
            public bool? swOmaggio { get; set; }
        }
    }
}
