/*
 * Plain data holder for a type code and description, a unit price, a date range, a day count and
 * an amount; it raises no change notifications.
 */
using System;

namespace CtrHotel.Model
{
    public class Valorizzazione
    {
        public string CodiceTipologia { get; set; }
        public string DescrizioneTipologia { get; set; }
        public decimal Prezzo { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }

        public int Giorni { get; set; }
        public decimal Importo { get; set; }
    }
}
