/*
 * Entity Framework entity for the irpefcomunale table, with rows keyed by Id that carry a
 * CodiceComune and an Anno, up to five Aliquota and Scaglione pairs, an optional Esenzione and two
 * switches.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella irpefcomunale
    /// </summary>
    public class irpefcomunale
    {
        public int Id { get; set; }
        public string CodiceComune { get; set; }
        /// <summary>
        /// Only Aliquota1 is required; Aliquota2 to Aliquota5 and every Scaglione are nullable, so
        /// unused slots hold null.
        /// </summary>
        public decimal Aliquota1 { get; set; }
        public decimal? Scaglione1 { get; set; }
        public decimal? Aliquota2 { get; set; }
        public decimal? Scaglione2 { get; set; }
        public decimal? Aliquota3 { get; set; }
        public decimal? Scaglione3 { get; set; }
        public decimal? Aliquota4 { get; set; }
        public decimal? Scaglione4 { get; set; }
        public decimal? Aliquota5 { get; set; }
        public decimal? Scaglione5 { get; set; }
        public decimal? Esenzione { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// swAliquotaUnica is a plain bool while swScaglioni is bool?, so only swScaglioni can be
        /// left unset.
        /// </summary>
        public bool swAliquotaUnica { get; set; }
        public bool? swScaglioni { get; set; }
        public virtual comuni comuni { get; set; }
    }
}
