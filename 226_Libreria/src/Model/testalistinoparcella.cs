/*
 * Identifies a fee list by Id, code and description; the constructor starts the line collection
 * empty so lines can be added to a new header directly.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Fee list header; bridator lines live in dettagliolistinoparcella.
    /// </summary>
    public class testalistinoparcella
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public virtual List<dettagliolistinoparcella> dettagliolistinoparcella { get; set; }

        public testalistinoparcella()
        {
            this.dettagliolistinoparcella = new List<dettagliolistinoparcella>();
        }

    }
}
