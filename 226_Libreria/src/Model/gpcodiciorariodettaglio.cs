/*
 * Links one gpcodiciorario to one presenzecodici code with an optional time window. OraInizio and
 * OraFine are both nullable and are not checked against each other.
 */
using System;

namespace Libreria.Model
{
    public class gpcodiciorariodettaglio
    {
        public int Id { get; set; }
        public int IdGpCodiciOrario { get; set; }
        public int IdPresenzeCodici { get; set; }
        public Nullable<System.TimeSpan> OraInizio { get; set; }
        public Nullable<System.TimeSpan> OraFine { get; set; }
    
        public virtual gpcodiciorario gpcodiciorario { get; set; }
        public virtual presenzecodici presenzecodici { get; set; }
    }
}
