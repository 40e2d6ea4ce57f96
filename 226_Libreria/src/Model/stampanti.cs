/*
 * Pairs Descrizione with NomeStampante and owns the stampantiruoli rows keyed to it through
 * IdStampante; a new instance starts with an empty list.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class stampanti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string NomeStampante { get; set; }

        public virtual List<stampantiruoli> stampantiruoli { get; set; }

        public stampanti()
        {
            this.stampantiruoli = new List<stampantiruoli>();
        }
    }
}
