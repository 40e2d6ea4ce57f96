/*
 * Groups lookup tables by type, using a short key, a type and a description, and starts its
 * tabelle list empty.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tipitabelle
    {
        public tipitabelle()
        {
            this.tabelle = new List<tabelle>();
        }

        public short Id { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
    
        public virtual List<tabelle> tabelle { get; set; }
    }
}
