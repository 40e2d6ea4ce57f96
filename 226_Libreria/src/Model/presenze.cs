/*
 * Stores a dated Valore for one rapportilavoro. The presenzecodici and cedolini links are
 * optional.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella presenze
    /// </summary>
    public class presenze
    {
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public int? IdCodicePresenza { get; set; }
        public int? IdCedolini { get; set; }
        /// <summary>
        /// Valore is required, while ValoreAppoggio is a separate nullable decimal stored alongside
        /// it. A null ValoreAppoggio is not 0.
        /// </summary>
        public decimal Valore { get; set; }
        public decimal? ValoreAppoggio { get; set; }
        public DateTime Data { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual presenzecodici presenzecodici { get; set; }
        public virtual cedolini cedolini { get; set; }
    }
}
