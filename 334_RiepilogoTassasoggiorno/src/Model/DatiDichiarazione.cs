/*
 * Plain bag of declaration totals: a description, full and reduced amounts, and full, exempt and
 * reduced stay counts, with no change notification.
 */
using Libreria;

namespace RiepilogoTassasoggiorno.Model
{
    public class DatiDichiarazione
    {
        public string Descrizione { get; set; }

        public decimal ValoreIntero { get; set; }

        public decimal ValoreRidotto { get; set; }

        public int PresenzeIntere { get; set; }

        public int PresenzeEsenti { get; set; }

        public int PresenzeRidotte { get; set; }
    }
}
