/*
 * Holds one row's hours and amount for a month as plain auto-properties, and Ore and
 * Accantonamento may be null.
 */
using System;

namespace Edilizia.Model
{
    public class RiepilogoAnno
    {
        public int IdAnagrafica { get; set; }
        public String Dipendente { get; set; }
        public String CassaEdile { get; set;}
        public Int32 Mese { get; set; }
        public Decimal? Ore { get; set; }
        public Decimal? Accantonamento { get; set; }
    }
}
