/*
 * Holds one optional Prezzo for an IdServizi value within an optional ctrhotelstagioni record. The
 * navigation beside IdServizi is typed articoli.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelprezziservizi
    /// </summary>
    public class ctrhotelprezziservizi
    {
        public int Id { get; set; }
        public int? IdCtrhotelStagioni { get; set; }
        public int? IdServizi { get; set; }
        public decimal? Prezzo { get; set; }
        public virtual ctrhotelstagioni ctrhotelstagioni { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
