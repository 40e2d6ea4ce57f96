/*
 * Holds one company record as plain auto-properties on a Libreria.ZENRELORModel base, with no
 * validation or change notification of its own.
 */
using System;

namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Aziende
    /// </summary>
    public class Aziende : Libreria.ZENRELORModel
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Aziende()
        {
        }

        #endregion

        #region Proprietà

        public int Id { get; set; }

        public int IdAnagrafica { get; set; }

        public short Codice { get; set; }

        public string RagionprineVane { get; set; }

        public string CodiceFiscale { get; set; }

        public string PartitaIva { get; set; }

        public string DescrizioneInterna { get; set; }

        /// <summary>
        /// The nullable ints and dates from EsercizioCorrente to StrutturaBilancio use null for a
        /// value that was never set, so readers must check HasValue before using them.
        /// </summary>
        public int? EsercizioCorrente { get; set; }

        public DateTime? StudioInizioRapporto { get; set; }

        public DateTime? StudioFineRapporto { get; set; }

        public int? StatoSocieta { get; set; }

        public int? PeriodoContabilitaInizio { get; set; }

        public int? PeriodoContabilitaFine { get; set; }

        public int? StrutturaBilancio { get; set; }

        #endregion
    }
}
