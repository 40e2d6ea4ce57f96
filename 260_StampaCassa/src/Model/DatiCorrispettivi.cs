/*
 * Extends ZENRELORModel with a Sezionale code and its description, a date, ten nullable amount
 * slots, and first and last numbers for fatture and note credito, each with a matching text
 * property. It has no logic of its own.
 */
using System;
using LibreriaStampe.GestioneStampe;
namespace StampaCassa.Model
{
    public class DatiCorrispettivi : Libreria.ZENRELORModel
    {
        public int Sezionale { get; set; }
        public string DescrizioneSezionale { get; set; }
        public DateTime DataCorrispettivi { get; set; }
        /// <summary>
        /// All ten amounts are nullable, so an amount never set reads null rather than 0, and
        /// consumers must allow for that.
        /// </summary>
        public decimal? ImportoCorrispettivo01 { get; set; }
        public decimal? ImportoCorrispettivo02 { get; set; }
        public decimal? ImportoCorrispettivo03 { get; set; }
        public decimal? ImportoCorrispettivo04 { get; set; }
        public decimal? ImportoCorrispettivo05 { get; set; }
        public decimal? ImportoCorrispettivo06 { get; set; }
        public decimal? ImportoCorrispettivo07 { get; set; }
        public decimal? ImportoCorrispettivo08 { get; set; }
        public decimal? ImportoCorrispettivo09 { get; set; }
        public decimal? ImportoCorrispettivo10 { get; set; }
        /// <summary>
        /// Unlike the computed FattureEmesse in RigoCorrispettivo, this one is a plain stored
        /// string that is not derived from PrimaFattura and UltimaFattura.
        /// </summary>
        public string FattureEmesse { get; set; }
        public int PrimaFattura { get; set; }
        public int UltimaFattura { get; set; }
        public string NoteCreditoEmesse { get; set; }
        public int PrimaNotaCredito { get; set; }
        public int UltimaNotaCredito { get; set; }
    }
}
