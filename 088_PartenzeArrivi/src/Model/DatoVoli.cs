/*
 * Flat row for the flight-transfer report: StampaVoli gets these from the provider, keeps only
 * rows whose Tipo equals the chosen A or P letter unless T was chosen, and passes them to
 * Voli.rdlc.
 */
using System;

namespace PartenzeArrivi.Model
{
    public class DatoVoli
    {
        public DateTime Data { get; set; }
        public string Codice { get; set; }
        public string Tipo { get; set; }
        public string OraInizio { get; set; }
        public string OraFine { get; set; }
        public string Camera { get; set; }
        public int Ordine { get; set; }
        public int NumeroOspiti { get; set; }
        public int Progressivo { get; set; }
        public string Descrizione { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }

    }
}
