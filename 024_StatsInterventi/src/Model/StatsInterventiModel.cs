/*
 * Data shapes for the statistics screen: one row per assistance request with its computed response
 * time and band, plus the client and product entries offered as filters.
 */
using System;

namespace StatsInterventi.Model
{
    public class StatsInterventi
    {
        public int IDAssistenza { get; set; }
        public string? RagionprineVane { get; set; }
        public DateTime DataRichiesta { get; set; }
        public string? DescrizioneProdotto { get; set; }
        public DateTime? DataChiusura { get; set; }
        /// <summary>
        /// Minutes from the request to the first intervention.
        /// </summary>
        public int TempoIntervento { get; set; }
        public string? Intestazione { get; set; }
}

    public class Cliente
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
    }

    public class Prodotto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
}
}
