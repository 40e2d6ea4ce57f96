/*
 * Flat record of per-employee fields with plain auto-properties and no notification or validation.
 */
using System;

namespace RiepilogoTFR.Model
{
    public class TracciatoPDM
    {
        public int Matricola { get; set; }
        /// <summary>
        /// Integer codes are stored as given; no range or allowed-value check is made here.
        /// </summary>
        public int Sesso { get; set; }
        public DateTime? DataNascita { get; set; }
        public DateTime Assunzione { get; set; }
        public DateTime? AssunzioneStorica { get; set; }
        public int Qualifica { get; set; }
        public decimal? RetribuzioneUtile { get; set; }
        public decimal? TfrAl { get; set; }
        public int? PrevidenzaTesoreria { get; set; }
        public decimal? PercentualeFondi { get; set; }
        /// <summary>
        /// Anticipazioni and Anticipi are kept as separate nullable amounts.
        /// </summary>
        public decimal? Anticipazioni { get; set; }
        public string TipoContratto { get; set; }
        public decimal? TfrPagato { get; set; }
        public decimal? Anticipi { get; set; }
    }
}
