/*
 * One set of ten nullable Ctr contribution values for a qualifiche row, starting from its
 * Decorrenza date. Because qualifiche holds these in a list, one qualifica can carry several such
 * sets, each with its own Decorrenza.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella qualifichecontributi
    /// </summary>
    public class qualifichecontributi
    {
        public int Id { get; set; }
        public int IdQualifica { get; set; }
        public decimal? CtrIvs { get; set; }
        public decimal? CtrDs { get; set; }
        public decimal? CtrTfr { get; set; }
        public decimal? CtrCuaf { get; set; }
        public decimal? CtrCig { get; set; }
        public decimal? CtrMalattia { get; set; }
        public decimal? CtrMaternita { get; set; }
        public decimal? CtrAggiuntivo1 { get; set; }
        public decimal? CtrAggiuntivo2 { get; set; }
        public decimal? CtrLavoratore { get; set; }
        /// <summary>
        /// Decorrenza is a non-nullable DateTime, so a row that never had it assigned holds
        /// DateTime.MinValue rather than null.
        /// </summary>
        public DateTime Decorrenza { get; set; }
        public virtual qualifiche qualifiche { get; set; }
    }
}
