/*
 * A stock record keyed by IdArticoloDeposito, Esercizio and Sezionale, which are all required.
 * Every quantity and value is a Nullable<decimal>, so an unset figure stays distinct from zero.
 * The articolideposito navigation is virtual.
 */
using System;

namespace Libreria.Model
{
    public class giacenze
    {
        public int Id { get; set; }
        public int IdArticoloDeposito { get; set; }
        public short Esercizio { get; set; }
        public short Sezionale { get; set; }
        public Nullable<decimal> InizialeQuantita { get; set; }
        public Nullable<decimal> InizialeValore { get; set; }
        public Nullable<decimal> StockQuantita { get; set; }
        public Nullable<decimal> LifoQuantita { get; set; }
        public Nullable<decimal> LifoValore { get; set; }
        /// <summary>
        /// StatoInventario is free text, and the class does not tie it to QuantitaInventariata or
        /// DataInventario, which are both nullable.
        /// </summary>
        public string StatoInventario { get; set; }
        public Nullable<decimal> QuantitaAllaData { get; set; }
        public Nullable<decimal> QuantitaInventariata { get; set; }
        public Nullable<System.DateTime> DataInventario { get; set; }
        public Nullable<decimal> CostoUltimoAnnoPrecedente { get; set; }
    
        public virtual articolideposito articolideposito { get; set; }
    }
}
