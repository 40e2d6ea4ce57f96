/*
 * Entity Framework entity holding nullable decimal amounts in numbered pairs, a required
 * Decorrenza date and an optional IdEnte with its ritenuteenti navigation; ritenuteenti keeps the
 * matching collection of these rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ritenutecontributi
    /// </summary>
    public class ritenutecontributi
    {
        public int Id { get; set; }
        public int? IdEnte { get; set; }
        /// <summary>
        /// Null is not zero here: lifted operators make Massimale1 + 100 give null when Massimale1
        /// is null.
        /// </summary>
        public decimal? Minimale { get; set; }
        public decimal? Massimale1 { get; set; }
        public decimal? Massimale2 { get; set; }
        public decimal? CtrAzienda1 { get; set; }
        public decimal? CtrAzienda2 { get; set; }
        public decimal? CtrDipendente1 { get; set; }
        public decimal? CtrDipendente2 { get; set; }
        /// <summary>
        /// Not nullable, so an unset value is DateTime.MinValue rather than null.
        /// </summary>
        public DateTime Decorrenza { get; set; }
        public virtual ritenuteenti ritenuteenti { get; set; }
    }
}
