/*
 * Plain holder for reply values with no logic. DataScontrino, NrChiusura and NrScontrino come back
 * as strings, while the last-closure date and number are typed, and Arrotondamento and
 * CodiceScontrino are null when unset.
 */
using System;

namespace LibreriaModelStampe.Model
{
    public class RispostaRT
    {
        public string DataScontrino { get; set; }
        public string NrChiusura { get; set; }
        public string NrScontrino { get; set; }
        public string Matricola { get; set; }
        public string Modello { get; set; }
        public decimal? Arrotondamento { get; set; }
        public string Risposta { get; set; }
        public bool swPdf { get; set; }
        public DateTime DataUltimaChiusura { get; set; }
        public int NumeroUltimaChiusura { get; set; }
        public string DocumentoPDF { get; set; }
        public int? CodiceScontrino { get; set; }

        public string RispostaDatiRT { get; set; }
    }
}
