/*
 * Plain print row for movements, with a non-nullable date, two separate grade values, an optional
 * sale coefficient and a nullable Igp flag; it has no notification or validation.
 */
using System;

namespace Accise.Model
{
    public class MovimentiStampe
    {
        public DateTime DataDocumento {  get; set; }
        public string NumeroDocumento {  get; set; }
        public string EsenzioneIVA { get; set; }
        public decimal? Capacita { get; set; }
        public decimal? Grado01 { get; set; }
        public decimal? Grado02 { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? CoefficienteVendita { get; set; }
        public bool? Igp { get; set; }
    }
}
