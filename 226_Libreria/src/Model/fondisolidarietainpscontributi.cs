/*
 * Entity under one fondisolidarietainps, holding up to four Scaglione/Percentuale pairs and a
 * required Decorrenza date.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella fondisolidarietainpscontributi
    /// </summary>
    public class fondisolidarietainpscontributi
    {
        public int Id { get; set; }
        public int IdFondo { get; set; }
        /// <summary>
        /// Only the first pair is non-nullable, so every row has at least Scaglione1 and
        /// Percentuale1, while pairs two to four may be null.
        /// </summary>
        public int Scaglione1 { get; set; }
        public int? Scaglione2 { get; set; }
        public int? Scaglione3 { get; set; }
        public int? Scaglione4 { get; set; }
        public decimal Percentuale1 { get; set; }
        public decimal? Percentuale2 { get; set; }
        public decimal? Percentuale3 { get; set; }
        public decimal? Percentuale4 { get; set; }
        public DateTime Decorrenza { get; set; }
        public virtual fondisolidarietainps fondisolidarietainps { get; set; }
    }
}
