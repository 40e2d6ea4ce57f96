/*
 * Entity Framework child row of scontimagazzino, holding a QuantitaScaglione and three nullable
 * Sconto values; its required IdScontiMagazzino ties it to the parent's collection.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella scontimagazzinosconti
    /// </summary>
    public class scontimagazzinosconti
    {
        public int Id { get; set; }
        public int IdScontiMagazzino { get; set; }
        public decimal? QuantitaScaglione { get; set; }
        /// <summary>
        /// Each Sconto is separate and nullable; adding a null one to another decimal gives null,
        /// not the other value.
        /// </summary>
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public virtual scontimagazzino scontimagazzino { get; set; }
    }
}
