/*
 * Entity Framework entity with four QuotaReparto and four QuotaBeverageReparto nullable amounts
 * under matching suffixes 01 to 04, a required DataDecorrenza and a navigation to articoli.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella serviziquote
    /// </summary>
    public class serviziquote
    {
        public int Id { get; set; }
        public int IdServizio { get; set; }
        /// <summary>
        /// Each suffix pairs a QuotaReparto with the QuotaBeverageReparto of the same number, and a
        /// null one counts as no value, not zero.
        /// </summary>
        public decimal? QuotaReparto01 { get; set; }
        public decimal? QuotaReparto02 { get; set; }
        public decimal? QuotaReparto03 { get; set; }
        public decimal? QuotaReparto04 { get; set; }
        public decimal? QuotaBeverageReparto01 { get; set; }
        public decimal? QuotaBeverageReparto02 { get; set; }
        public decimal? QuotaBeverageReparto03 { get; set; }
        public decimal? QuotaBeverageReparto04 { get; set; }
        /// <summary>
        /// Not nullable, so an instance never given a date holds DateTime.MinValue.
        /// </summary>
        public DateTime DataDecorrenza { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
