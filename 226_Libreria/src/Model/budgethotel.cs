/*
 * Holds one Valore for a strutturericettive and reparti pair in a given Anno and Mese, optionally
 * narrowed by IdCanale and IdServizio.
 */
namespace Libreria.Model
{
    using System;

    public class budgethotel
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdReparto { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// Mese is a plain int; nothing here limits it to 1 through 12.
        /// </summary>
        public int Mese { get; set; }
        public Nullable<int> IdCanale { get; set; }
        /// <summary>
        /// IdServizio is paired with the articoli navigation property rather than one named after
        /// it.
        /// </summary>
        public Nullable<int> IdServizio { get; set; }
        public decimal Valore { get; set; }
    
        public virtual strutturericettive strutturericettive { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual canali canali { get; set; }
        public virtual articoli articoli { get; set; }
    }
}
