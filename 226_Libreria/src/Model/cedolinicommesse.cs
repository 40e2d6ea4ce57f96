/*
 * Holds one cedolinicommesse row: a non-nullable IdCedolini, an optional IdCommessa, decimal hour
 * values and int amounts, with references to cedolini and aziendeappaltocommessa. It has no
 * constructor or logic.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinicommesse
    /// </summary>
    public class cedolinicommesse
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        public int? IdCommessa { get; set; }
        public decimal? OreOrdinarie { get; set; }
        public decimal? OreStraordinario { get; set; }
        public bool? swCantierePrevalente { get; set; }
        /// <summary>
        /// From here on the values are int?, so they hold whole numbers only, unlike the decimal?
        /// hour fields above.
        /// </summary>
        public int? OreFestivita { get; set; }
        public int? ImponibilprineVane { get; set; }
        public int? ImponibileGNF { get; set; }
        public int? ImponibileContributivo { get; set; }
        public int? AccantonamentoGNF { get; set; }
        public int? AccantonamentoFerie { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
    }
}
