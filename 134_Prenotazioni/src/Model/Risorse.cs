/*
 * Resource record made only of auto-properties; it does not derive from ZENRELORModel, so
 * assignments make no change-notification call.
 */
using System;
using Libreria;

namespace Prenotazioni.Model
{
    [Serializable]
    public class Risorse
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdTipologieRisorse { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public byte? Raggruppamento { get; set; }
        public short? Ordine { get; set; }
        /// <summary>
        /// QuantitaMassima is short?, up to 32767, and GiorniFornitura is byte?, up to 255; null
        /// means not set.
        /// </summary>
        public short? QuantitaMassima { get; set; }
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public int? IdReparto { get; set; }
    }
}
