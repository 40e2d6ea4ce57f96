/*
 * Record tying an IdRapportiLavoro and IdPresenzeCodici to a DataInizio–DataFine span; Ore is
 * decimal?, not TimeSpan.
 */
using Libreria;

namespace GPCalcoloDati.Model
{
    public class Giustificativiassenze
    {
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int IdPresenzeCodici { get; set; }
        public decimal? Ore { get; set; }

    }
}
