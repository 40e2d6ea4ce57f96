/*
 * Plain holder of one document's Importo with Esercizio, number and date; Protocollo may be null.
 */
using System;

namespace LiquidazioneIva.Model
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
