/*
 * Describes one payment type as plain auto-properties keyed by a string Codice. The schedule is
 * held as twelve fixed slots, each a GiorniScadenza and PercentualeScadenza pair numbered 01 to
 * 12, rather than as a list. Code that walks the slots must read each pair by name and skip those
 * left null. Two further groups, suffixed 01 and 02, each hold six byte values: Giorno and Mese
 * pairs for Dal, Al and Sostitutivo. Nothing here checks that the percentages add up to any total
 * or that the slots are filled in order.
 */
using System;

namespace Primanota.Model
{
    public class Tipipagamenti
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int IdTabTipoPagamento { get; set; }
        public string InizioScadenza { get; set; }
        /// <summary>
        /// Days are Int16 and percentages are decimal. Both are nullable, so an unused slot is null
        /// rather than 0.
        /// </summary>
        public Int16? GiorniScadenza01 { get; set; }
        public decimal? PercentualeScadenza01 { get; set; }
        public Int16? GiorniScadenza02 { get; set; }
        public decimal? PercentualeScadenza02 { get; set; }
        public Int16? GiorniScadenza03 { get; set; }
        public decimal? PercentualeScadenza03 { get; set; }
        public Int16? GiorniScadenza04 { get; set; }
        public decimal? PercentualeScadenza04 { get; set; }
        public Int16? GiorniScadenza05 { get; set; }
        public decimal? PercentualeScadenza05 { get; set; }
        public Int16? GiorniScadenza06 { get; set; }
        public decimal? PercentualeScadenza06 { get; set; }
        public Int16? GiorniScadenza07 { get; set; }
        public decimal? PercentualeScadenza07 { get; set; }
        public Int16? GiorniScadenza08 { get; set; }
        public decimal? PercentualeScadenza08 { get; set; }
        public Int16? GiorniScadenza09 { get; set; }
        public decimal? PercentualeScadenza09 { get; set; }
        public Int16? GiorniScadenza10 { get; set; }
        public decimal? PercentualeScadenza10 { get; set; }
        public Int16? GiorniScadenza11 { get; set; }
        public decimal? PercentualeScadenza11 { get; set; }
        public Int16? GiorniScadenza12 { get; set; }
        public decimal? PercentualeScadenza12 { get; set; }
        /// <summary>
        /// Byte values from here on range from 0 to 255, and nothing in this class limits them
        /// further.
        /// </summary>
        public byte? GiornoFisso { get; set; }
        public string IvaPrimaRata { get; set; }
        public string InizioScadenzaIva { get; set; }
        public byte? GiornoScadenzaIva { get; set; }
        public byte? RateFisse { get; set; }
        public byte? PrimaRataFissa { get; set; }
        public byte? RataFissaOgni { get; set; }
        public byte? GiornoSostituitoDal01 { get; set; }
        public byte? MeseSostituitoDal01 { get; set; }
        public byte? GiornoSostituitoAl01 { get; set; }
        public byte? MeseSostituitoAl01 { get; set; }
        public byte? GiornoSostitutivo01 { get; set; }
        public byte? MeseSostitutivo01 { get; set; }
        public byte? GiornoSostituitoDal02 { get; set; }
        public byte? MeseSostituitoDal02 { get; set; }
        public byte? GiornoSostituitoAl02 { get; set; }
        public byte? MeseSostituitoAl02 { get; set; }
        public byte? GiornoSostitutivo02 { get; set; }
        public byte? MeseSostitutivo02 { get; set; }
        /// <summary>
        /// Amounts are nullable decimals, with no default applied here.
        /// </summary>
        public decimal? SpeseFisse { get; set; }
        public decimal? SpeseIncasso { get; set; }
        public string CodiceIvaIncasso { get; set; }
    }
}
