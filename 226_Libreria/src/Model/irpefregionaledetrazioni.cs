/*
 * Holds one set of regional income-tax deduction parameters for a region and year. Every amount is
 * a nullable decimal, so a missing value stays null rather than becoming zero.
 */
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    public class irpefregionaledetrazioni
    {
        public int Id { get; set; }
        /// <summary>
        /// A byte, so the region key can only hold values from 0 to 255.
        /// </summary>
        public byte IdRegioni { get; set; }
        public int Anno { get; set; }
        public decimal? DetrazioneBase { get; set; }
        public decimal? DetrazioneUlteriore { get; set; }
        public decimal? LimiteDetrazioneUlteriore { get; set; }
        public decimal? DivisoreDetrazioneUlteriore { get; set; }
        public decimal? LimiteFigli { get; set; }
        public int? MinimoFigli { get; set; }
        public decimal? DetrazioneFigli { get; set; }
        public decimal? DetrazioneDisabili { get; set; }
        public virtual regioni regioni { get; set; }
    }
 }
