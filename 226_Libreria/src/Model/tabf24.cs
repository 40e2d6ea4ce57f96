using System;

namespace Libreria.Model
{
    /// <summary>
    /// Has no Id property; Codice is the only string member that could act as key, so bridator mapping
    /// must be configured explicitly.
    /// </summary>
    public class tabf24
    {
        public string Codice { get; set; }
        public int Tipo { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// The three format strings are stored as text; nothing in this class checks them.
        /// </summary>
        public string FormatoMatricola { get; set; }
        public string FormatoInizio { get; set; }
        public string FormatoFine { get; set; }
        public bool? swMeseRiferimento { get; set; }
        public bool? swRateizzabile { get; set; }
        public bool? swCompensabile { get; set; }
        public bool? swCompensazioneInterna { get; set; }
        public bool? swCodiceUfficio { get; set; }
        public bool? swCodiceAtto { get; set; }
        public string CodiceSanzione { get; set; }
        public string CodiceInteressi { get; set; }
        /// <summary>
        /// A null DataSospensione means no suspension date has been recorded.
        /// </summary>
        public DateTime? DataSospensione { get; set; }

    }
}
