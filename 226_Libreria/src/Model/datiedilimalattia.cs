/*
 * Records one sickness or injury episode inside a datiedililavoratore month, including hours by
 * kind, a ConguaglioRimborso, continuation and relapse flags, and a Tipo string. DataInizio is the
 * only required field besides Id, so an episode always has a start date.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datiedilimalattia
    /// </summary>
    public class datiedilimalattia
    {
        public int Id { get; set; }
        public int? IdDatiEdiliLavoratore { get; set; }
        public decimal? OreCarenza { get; set; }
        public decimal? OreMalattiaInfortunio { get; set; }
        public decimal? OreAssenzeIngiustificate { get; set; }
        public decimal? ConguaglioRimborso { get; set; }
        public bool? ContinuazioneMalattia { get; set; }
        public DateTime DataInizio { get; set; }
        /// <summary>
        /// GiornoFine and GiornoInizio are separate nullable day numbers beside DataInizio, so a
        /// row may carry the date while either day number is empty.
        /// </summary>
        public int? GiornoFine { get; set; }
        public int? GiornoInizio { get; set; }
        public bool? Ricaduta { get; set; }
        public string Tipo { get; set; }
        public virtual datiedililavoratore datiedililavoratore { get; set; }
    }
}
