/*
 * Flat row for a commessa printout: commessa code and description, a date with its day text, the
 * employee by matricola and name, ordinary hours and up to seven cause and hours pairs, plus the
 * ids of the work relationship and the commessa. Hours are nullable so an unused pair can stay
 * empty.
 */
using System;

namespace Presenze.Model
{
    public class StampaCommesse
    {
        public string CodiceCommessa { get; set; }
        public string DescrizioneCommessa { get; set; }
        public DateTime Data { get; set; }
        public string Giorno { get; set; }
        public int Matricola { get; set; }
        public string NomeDipendente { get; set; }
        public decimal? OreOrdinarie { get; set; }
        public string Causale1 { get; set; }
        public decimal? Ore1 { get; set; }
        public string Causale2 { get; set; }
        public decimal? Ore2 { get; set; }
        public string Causale3 { get; set; }
        public decimal? Ore3 { get; set; }
        public string Causale4 { get; set; }
        public decimal? Ore4 { get; set; }
        public string Causale5 { get; set; }
        public decimal? Ore5 { get; set; }
        public string Causale6 { get; set; }
        public decimal? Ore6 { get; set; }
        public string Causale7 { get; set; }
        public decimal? Ore7 { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int IdCommessa { get; set; }
    }
}
