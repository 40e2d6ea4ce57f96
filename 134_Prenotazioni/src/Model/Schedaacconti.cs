/*
 * Holds one advance-payment row: its date, document type and number, amount, payment type and
 * agency text.
 */
using System;

namespace Prenotazioni.Model
{
    public class Schedaacconti
    {
        public DateTime DataAcconto { get; set; }
        public string TipoDocumento { get; set; }
        public int NumeroDocumento { get; set; }
        public decimal Importo { get; set; }
        public string TipoPagamento { get; set; }
        public string AccontoAgenzia { get; set; }
    }
}
