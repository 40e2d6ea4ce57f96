/*
 * Entity for one quantity line under a housekeepingdettaglio, optionally tied to a
 * housekeepingtabelle row.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella housekeepingdettaglioquantita
    /// </summary>
    public class housekeepingdettaglioquantita
    {
        public int Id { get; set; }
        public int? IdHousekeepingtabelle { get; set; }
        public int IdHousekeepingdettaglio { get; set; }
        /// <summary>
        /// The three counts are int?, so null is distinct from 0, and nothing here limits them to
        /// non-negative values.
        /// </summary>
        public int? Quantita { get; set; }
        public int? QuantitaRitirataSporca { get; set; }
        public int? QuantitaRitirataPulita { get; set; }
        public virtual housekeepingtabelle housekeepingtabelle { get; set; }
        public virtual housekeepingdettaglio housekeepingdettaglio { get; set; }
    }
}
