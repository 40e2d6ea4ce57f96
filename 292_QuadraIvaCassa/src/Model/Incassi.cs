/*
 * Row filled by LeggiIncassi; Esercizio is not set there and stays 0.
 */
using System;

namespace QuadraIvaCassa.Model
{
   public class Incassi
    {
        public int Esercizio { get; set; }
        public string NumeroDocumento { get; set; }
        public DateTime DataDocumento { get; set; }
        public int? Protocollo { get; set; }
        public decimal Importo { get; set; }
    }
}
