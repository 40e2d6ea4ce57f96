/*
 * A record with its own nullable IdGPTurni and IdCodiciOrario keys and a byte Rigo, linked to
 * gpcodiciorario. Its gprapportilavoro list starts empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class gpturni
    {
        public gpturni()
        {
            this.gprapportilavoro = new List<gprapportilavoro>();
        }
    
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public Nullable<int> IdGPTurni { get; set; }
        public Nullable<int> IdCodiciOrario { get; set; }
        public Nullable<byte> Rigo { get; set; }
    
        public virtual gpcodiciorario gpcodiciorario { get; set; }
        public virtual List<gprapportilavoro> gprapportilavoro { get; set; }
    }
}
