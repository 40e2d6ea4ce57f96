/*
 * Stores one optional named value, Valore, for a cedolini row, ordered or keyed by IndiceCalcolo.
 */
using System;

namespace Libreria.Model
{
    public partial class cedolinivaloripaga
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        /// <summary>
        /// A byte, so the index is limited to 0 to 255.
        /// </summary>
        public byte IndiceCalcolo { get; set; }
        public string Descrizione { get; set; }
        public Nullable<decimal> Valore { get; set; }
        public virtual cedolini cedolini { get; set; }
    }
}
