/*
 * Holds the prices of one ctrhoteltipologie record for one IdServizi value: Prezzo1 to Prezzo5, a
 * PrezzoDUS and a ValorePasto, all nullable decimals. The navigation beside IdServizi is typed
 * articoli.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelprezzi
    /// </summary>
    public class ctrhotelprezzi
    {
        public int Id { get; set; }
        public int? IdCtrHotelTipologie { get; set; }
        public int? IdServizi { get; set; }
        public decimal? Prezzo1 { get; set; }
        public decimal? PrezzoDUS { get; set; }
        public decimal? Prezzo2 { get; set; }
        public decimal? Prezzo3 { get; set; }
        public decimal? Prezzo4 { get; set; }
        public decimal? Prezzo5 { get; set; }
        public decimal? ValorePasto { get; set; }
        public virtual ctrhoteltipologie ctrhoteltipologie { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
