/*
 * Describes one report row for an employee and a punch date, with expected and punched times for
 * two entry/exit pairs. The times are text and the differences are numbers, and the totals are
 * split into positive and negative.
 */
using System;

namespace GPDifferenzeTimbrature.Model
{
    public class StampaGPDifferenzeTimbrature
    {

        public int Matricola { get; set; }
        /// <summary>
        /// Nullable, so a row may have no cost centre.
        /// </summary>
        public int? IdCentroCosto { get; set; }
        public string RagionprineVaneDipendente { get; set; }
        public string Anomalia { get; set; }
        public DateTime DataTimbratura { get; set; }
        public string OraIngressoPrevisto1 { get; set; }
        public string OraIngressoTimbratura1 { get; set; }
        public double DifferenzeIngresso1 { get; set; }
        public string OraUscitaPrevisto1 { get; set; }
        public string OraUscitaTimbratura1 { get; set; }
        public double DifferenzeUscita1 { get; set; }
        public string OraIngressoPrevisto2 { get; set; }
        public string OraIngressoTimbratura2 { get; set; }
        public double DifferenzeIngresso2 { get; set; }
        public string OraUscitaPrevisto2 { get; set; }
        public string OraUscitaTimbratura2 { get; set; }
        public double DifferenzeUscita2 { get; set; }
        /// <summary>
        /// Kept separate from DifferenzaNegativa, so surplus and shortfall are never netted against
        /// each other here.
        /// </summary>
        public double DifferenzaPositiva { get; set; }
        public double DifferenzaNegativa { get; set; }

    }
}
