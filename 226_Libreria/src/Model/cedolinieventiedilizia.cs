/*
 * Stores numbered sets of nullable decimal amounts for one cedolini record, optionally also linked
 * to a cedolinieventi record, with a navigation to each. There are no collections and no
 * constructor, so both navigations stay null until they are assigned or loaded.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinieventiedilizia
    /// </summary>
    public class cedolinieventiedilizia
    {
        public int Id { get; set; }
        public int? IdCedoliniEventi { get; set; }
        public int IdCedolini { get; set; }
        /// <summary>
        /// The numbered amounts are separate columns, not an array. ImportoGiornaliero runs 1 to 3,
        /// ImportoCoefficiente 1 to 5 and IntegrazioneCoefficiente 0 to 5, so adding a slot means
        /// adding a property.
        /// </summary>
        public decimal? ImportoGiornaliero1 { get; set; }
        public decimal? ImportoGiornaliero2 { get; set; }
        public decimal? ImportoGiornaliero3 { get; set; }
        public decimal? ImportoRiduzione { get; set; }
        public decimal? ImportoCoefficiente1 { get; set; }
        public decimal? ImportoCoefficiente2 { get; set; }
        public decimal? ImportoCoefficiente3 { get; set; }
        public decimal? ImportoCoefficiente4 { get; set; }
        public decimal? ImportoCoefficiente5 { get; set; }
        public decimal? IntegrazioneCoefficiente0 { get; set; }
        public decimal? IntegrazioneCoefficiente1 { get; set; }
        public decimal? IntegrazioneCoefficiente2 { get; set; }
        public decimal? IntegrazioneCoefficiente3 { get; set; }
        public decimal? IntegrazioneCoefficiente4 { get; set; }
        public decimal? IntegrazioneCoefficiente5 { get; set; }
        public virtual cedolinieventi cedolinieventi { get; set; }
        public virtual cedolini cedolini { get; set; }
    }
}
