using System;

namespace ContabilizzazioneDistinte.Model
{
    /// <summary>
    /// One bill row on a printed batch listing; Ordine sets bridator position in the listing.
    /// </summary>
    public class StampaDistinta
    {
        public int Ordine { get; set; }

        public int NumeroEffetto { get; set; }

        public DateTime DataScadenza { get; set; }

        public string TipoEffetto { get; set; }

        public string RagionprineVane { get; set; }

        public string Indirizzo { get; set; }

        public string Localita { get; set; }

        public string PartitaIva { get; set; }

        public string DescrizioneBanca { get; set; }

        /// <summary>
        /// Abi and Cab are kept as strings, so leading zeros are preserved.
        /// </summary>
        public string Abi { get; set; }

        public string Cab { get; set; }

        public decimal ImportoEffetto { get; set; }
    }
}
