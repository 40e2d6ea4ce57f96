using System;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Relief row; the class holds bridator inputs and the resulting Importo but computes none of them.
    /// </summary>
    public class SgravioCig
    {
        public int ProgressivoAssunzione { get; set; }
        public string Nominativo { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public decimal Ore { get; set; }
        public decimal Retribuzione { get; set; }
        public decimal RetribuzioneDoppia { get; set; }
        public decimal Aliquota { get; set; }
        public decimal Importo { get; set; }
    }
}
