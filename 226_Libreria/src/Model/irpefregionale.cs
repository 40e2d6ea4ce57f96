/*
 * Entity Framework entity for the irpefregionale table, pairing a Reddito and an Aliquota for an
 * Anno and a regioni row, with optional AliquotaHandicap, RedditoUnico and swInteroImponibile
 * values.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella irpefregionale
    /// </summary>
    public class irpefregionale
    {
        public int Id { get; set; }
        /// <summary>
        /// IdRegioni is a byte, so it holds values from 0 to 255.
        /// </summary>
        public byte IdRegioni { get; set; }
        public decimal Reddito { get; set; }
        public decimal Aliquota { get; set; }
        public decimal? AliquotaHandicap { get; set; }
        public decimal? RedditoUnico { get; set; }
        public int Anno { get; set; }
        public bool? swInteroImponibile { get; set; }
        public virtual regioni regioni { get; set; }
    }
}
