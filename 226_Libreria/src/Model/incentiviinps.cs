/*
 * Entity Framework entity for the incentiviinps table, holding a string Codice, descriptive and
 * causale strings, optional durations and month counts, nullable sw flags and nullable decimal
 * thresholds and percentages.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella incentiviinps
    /// </summary>
    public class incentiviinps
    {
        /// <summary>
        /// There is no property named Id, so EF's key naming convention finds no key here; any key
        /// must be set in the model configuration.
        /// </summary>
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? Durata { get; set; }
        public int? DurataTD { get; set; }
        public string CausaleCorrente { get; set; }
        public string CausaleArretrati { get; set; }
        public string CausaleEccedenza { get; set; }
        public int? Decorrenza { get; set; }
        public int? MesiXArretrati { get; set; }
        public string Calcolo { get; set; }
        /// <summary>
        /// Each sw flag is bool?, so it has three states: true, false, or null when unset.
        /// </summary>
        public bool? swSottrazioneGECO { get; set; }
        public bool? swSottrazioneDSUD { get; set; }
        public bool? swDodicesimo { get; set; }
        public bool? swControlloMassimale { get; set; }
        public bool? swControlloTrasformazione { get; set; }
        public bool? swControlloMassimaleMese { get; set; }
        public bool? swAzzeramentoDSUD { get; set; }
        public decimal? SogliaMese { get; set; }
        public decimal? SogliaGG { get; set; }
        public decimal? PercentualeCtrDatore { get; set; }
        public decimal? PercentualeCtrDatoreTD { get; set; }
        public decimal? PercentualeImponibilprineVane { get; set; }
    }
}
