/*
 * Entity Framework entity for the integrazioniprofili table, a child of an integrazioni row
 * holding five numbered period slots, each made of a nullable percentage and a nullable day count,
 * plus carenza day limits.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella integrazioniprofili
    /// </summary>
    public class integrazioniprofili
    {
        public int Id { get; set; }
        public int IdIntegrazioni { get; set; }
        /// <summary>
        /// PercentualePeriodoN and GiorniPeriodoN run from 1 to 5 in step, so PercentualePeriodo3
        /// sits beside GiorniPeriodo3.
        /// </summary>
        public decimal? PercentualePeriodo1 { get; set; }
        public decimal? PercentualePeriodo2 { get; set; }
        public decimal? PercentualePeriodo3 { get; set; }
        public decimal? PercentualePeriodo4 { get; set; }
        public decimal? PercentualePeriodo5 { get; set; }
        public string Tipo { get; set; }
        /// <summary>
        /// Anzianita and the day fields are short, so each holds values up to 32767.
        /// </summary>
        public short Anzianita { get; set; }
        public short? GiorniLimiteCarenza { get; set; }
        public short? GiorniCarenzaPersi { get; set; }
        public short? GiorniPeriodo1 { get; set; }
        public short? GiorniPeriodo2 { get; set; }
        public short? GiorniPeriodo3 { get; set; }
        public short? GiorniPeriodo4 { get; set; }
        public short? GiorniPeriodo5 { get; set; }
        public virtual integrazioni integrazioni { get; set; }
    }
}
