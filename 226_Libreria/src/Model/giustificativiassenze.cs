/*
 * A record spanning DataInizio to DataFine for one rapportilavoro and one presenzecodici code. The
 * class does not check that DataFine is on or after DataInizio. IdCedoliniEventi is nullable, so
 * the cedolinieventi link is optional.
 */
using System;

namespace Libreria.Model
{
    public class giustificativiassenze
    {
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public System.DateTime DataInizio { get; set; }
        public System.DateTime DataFine { get; set; }
        public int IdPresenzeCodici { get; set; }
        public Nullable<decimal> Ore { get; set; }
        public Nullable<int> IdCedoliniEventi { get; set; }
        public Nullable<System.DateTime> DataUltimaModifica { get; set; }
    
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual presenzecodici presenzecodici { get; set; }
        public virtual cedolinieventi cedolinieventi { get; set; }
    }
}
