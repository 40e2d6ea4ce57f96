/*
 * Names a resource feature and lists the tipologierisorsecaratteristiche and
 * risorsecaratteristiche link records that carry it, both lists starting empty.
 */
namespace Libreria.Model
{
    using System.Collections.Generic;

    public class caratteristicherisorse
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    
        public virtual List<tipologierisorsecaratteristiche> tipologierisorsecaratteristiche { get; set; }
        public virtual List<risorsecaratteristiche> risorsecaratteristiche { get; set; }

        public caratteristicherisorse()
        {
            this.tipologierisorsecaratteristiche = new List<tipologierisorsecaratteristiche>();
            this.risorsecaratteristiche = new List<risorsecaratteristiche>();
        }
    }
}
