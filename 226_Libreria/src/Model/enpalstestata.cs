/*
 * Entity holding, for an int Anno, one MinimaleGiornaliero, one MassimaleSolidarieta and eight
 * numbered Scaglione/Massimale pairs. It has no navigations and no constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella enpalstestata
    /// </summary>
    public class enpalstestata
    {
        public int Id { get; set; }
        public decimal MinimaleGiornaliero { get; set; }
        public decimal MassimaleSolidarieta { get; set; }
        /// <summary>
        /// The eight pairs are separate columns rather than a collection, so adding a ninth pair
        /// means adding two properties. Each value is a non-nullable decimal and reads 0 when
        /// unset.
        /// </summary>
        public decimal Scaglione1 { get; set; }
        public decimal Massimale1 { get; set; }
        public decimal Scaglione2 { get; set; }
        public decimal Massimale2 { get; set; }
        public decimal Scaglione3 { get; set; }
        public decimal Massimale3 { get; set; }
        public decimal Scaglione4 { get; set; }
        public decimal Massimale4 { get; set; }
        public decimal Scaglione5 { get; set; }
        public decimal Massimale5 { get; set; }
        public decimal Scaglione6 { get; set; }
        public decimal Massimale6 { get; set; }
        public decimal Scaglione7 { get; set; }
        public decimal Massimale7 { get; set; }
        public decimal Scaglione8 { get; set; }
        public decimal Massimale8 { get; set; }
        public int Anno { get; set; }
    }
}
