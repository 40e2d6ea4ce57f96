/*
 * Links one resource type to one resource characteristic as a join row, holding both integer keys
 * and both references.
 */
namespace Libreria.Model
{
    public class tipologierisorsecaratteristiche
    {
        public int Id { get; set; }
        public int IdTipologiaRisorsa { get; set; }
        public int IdCaratteristicaRisorsa { get; set; }
    
        public virtual tipologierisorse tipologierisorse { get; set; }
        public virtual caratteristicherisorse caratteristicherisorse { get; set; }
    }
}
