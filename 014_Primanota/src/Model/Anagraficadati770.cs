/*
 * Holds one set of values keyed by IdAnagrafica, as plain auto-properties with no logic or
 * validation. Amounts are nullable decimals, so an unset amount stays null rather than 0, and
 * codes and types are strings.
 */
using Libreria;

namespace Primanota.Model
{
    public class Anagraficadati770
    {
        /// <summary>
        /// This is the only non-nullable value here, so it reads 0 when never assigned.
        /// </summary>
        public int IdAnagrafica { get; set; }
        public decimal? RitenutaAcconto { get; set; }
        public decimal? BaseImponibile { get; set; }
        public string CodiceTributo { get; set; }
        public string IdCodiciIva { get; set; }
        public decimal? ContributoCassaPrevidenza { get; set; }
        public decimal? Enasarco { get; set; }
        public string CausalePagamento { get; set; }
        public string CodiciIvaSpeseAnticipate { get; set; }
        public decimal? BaseImponibileEnasarco { get; set; }
        public string TipoCassaPrevidenza { get; set; }
        public decimal? MassimaleEnasarco { get; set; }
        /// <summary>
        /// Second pension-fund contribution and bridator fund type, kept next to the first pair.
        /// </summary>
        public decimal? ContributoCassaPrevidenza02 { get; set; }
        public string TipoCassaPrevidenza02 { get; set; }
    }
}
