using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Meal category with an optional amount.
    /// </summary>
    public class tipologiapasti
    {
        public tipologiapasti()
        {
            this.pastierogati = new List<pastierogati>();
        }

        public int Id { get; set; }
        public string Descrizione { get; set; }
        public Nullable<decimal> Importo { get; set; }
        /// <summary>
        /// Nullable flag; null is neither true nor false and needs bridator own handling.
        /// </summary>
        public Nullable<bool> swPastiErogatiImporto { get; set; }
        public Nullable<bool> swTipologiaHotel { get; set; }
    
        public virtual List<pastierogati> pastierogati { get; set; }
    }
}
