/*
 * Entity joining one cedolini and one ferieassoggettate through two required int ids, with
 * optional decimal Quantita and Contributi.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ferieassoggettateutilizzo
    /// </summary>
    public class ferieassoggettateutilizzo
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        public int IdFerieAssoggettate { get; set; }
        /// <summary>
        /// Both amounts are decimal?, so a row may exist with no quantity or contribution recorded.
        /// </summary>
        public decimal? Quantita { get; set; }
        public decimal? Contributi { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual ferieassoggettate ferieassoggettate { get; set; }
    }
}
