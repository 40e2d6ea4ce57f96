/*
 * Data holder deriving from ZENRELORModel. Its own members are plain auto-properties, so setting
 * them runs no code in this class and nothing is checked on assignment.
 */
using System;
using Libreria;

namespace Primanota.Model
{
    public class Aziende : ZENRELORModel
    {
        public Int32 Id { get; set; }
        public Int32 IdAnagrafica { get; set; }
        /// <summary>
        /// Int16, so the value is limited to -32768 through 32767.
        /// </summary>
        public Int16 Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string DescrizioneInterna { get; set; }
        /// <summary>
        /// Nullable ints and dates from here on stay null when no value is known.
        /// </summary>
        public Int32? EsercizioCorrente { get; set; }
        public DateTime? StudioInizioRapporto { get; set; }
        public DateTime? StudioFineRapporto { get; set; }
        public Int32? StatoSocieta { get; set; }
        public Int32? PeriodoContabilitaInizio { get; set; }
        public Int32? PeriodoContabilitaFine { get; set; }
        public Int32? StrutturaBilancio { get; set; }
        public int? IdStudio { get; set; }
    }
}
