/*
 * Entity Framework row for one step of a prezzinettiarticoli record, pairing a QuantitaScaglione
 * with a PrezzoScaglione.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prezzinettiscaglioni
    /// </summary>
    public class prezzinettiscaglioni
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable, so a step can exist without a parent link, and both quantity and price may
        /// also be null.
        /// </summary>
        public int? IdPrezziNettiArticoli { get; set; }
        public decimal? QuantitaScaglione { get; set; }
        public decimal? PrezzoScaglione { get; set; }
        public virtual prezzinettiarticoli prezzinettiarticoli { get; set; }
    }
}
