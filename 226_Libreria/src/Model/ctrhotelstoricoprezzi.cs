/*
 * Stores a Valore for one ctrhotel contract, optionally tied to a resource type and to
 * IdArrangiamento. IdCtrhotel is the only non-nullable key, so every row must name a contract
 * while the others may be null.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelstoricoprezzi
    /// </summary>
    public class ctrhotelstoricoprezzi
    {
        public int Id { get; set; }
        public int? IdTipologieRisorse { get; set; }
        public int IdCtrhotel { get; set; }
        public int? IdArrangiamento { get; set; }
        public decimal? Valore { get; set; }
        public virtual tipologierisorse tipologierisorse { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
