/*
 * Holds one casseedili row for Entity Framework: decimal rates, nullable sw flags and text codes
 * as columns, plus five collections of related rows. The constructor sets every collection to an
 * empty list, so a new instance can receive related rows before it is saved. Nothing here computes
 * or checks any value.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella casseedili
    /// </summary>
    public class casseedili
    {
        public int Id { get; set; }
        public decimal? MaggiorazioneEdile { get; set; }
        public decimal? AccantonamentoEdile { get; set; }
        public decimal? MaggiorazioneEdile490 { get; set; }
        public decimal? AccantonamentoEdile490 { get; set; }
        public decimal? MaggiorazioneEdile91 { get; set; }
        public decimal? AccantonamentoEdile91 { get; set; }
        public decimal? CoefficienteCarenza { get; set; }
        /// <summary>
        /// Not nullable, so unlike the optional fields around it, it always holds a number, and
        /// that number is 0 on a new instance.
        /// </summary>
        public int IdProvincia { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// The sw flags are bool?, so each has three states: true, false, or null when the column
        /// holds no value. Reading code must decide how null counts.
        /// </summary>
        public bool? swEsclusioneAccantMalattia { get; set; }
        public bool? swEsclusioneIntegrazioneRiposi { get; set; }
        public bool? swEdrInclusoPol { get; set; }
        public bool? swMoltiplicatore40x6 { get; set; }
        public int? GiorniMinimiCarenza { get; set; }
        public string TipoAutomatismoAssenze { get; set; }
        public string CodiceCassa { get; set; }
        public string TipoVersamentoTFR { get; set; }
        public virtual List<casseediliminimi>? casseediliminimi { get; set; }
        public virtual List<casseedilicontributi>? casseedilicontributi { get; set; }
        public virtual List<aziendeenti>? aziendeenti { get; set; }
        public virtual List<casseediliconticorrenti>? casseediliconticorrenti { get; set; }
        public virtual List<studioedilizia>? studioedilizia { get; set; }

        public casseedili()
        {
            this.casseediliminimi = new List<casseediliminimi>();
            this.casseedilicontributi = new List<casseedilicontributi>();
            this.aziendeenti = new List<aziendeenti>();
            this.casseediliconticorrenti = new List<casseediliconticorrenti>();
            this.studioedilizia = new List<studioedilizia>();
        }
    }
}
