/*
 * Describes one cancellation method: an advance and a penalty, each given as a percentage or a
 * number of nights, plus a non-refundable flag and a flag for a penalty on the arrival day.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;

    public class cancellationpolicymetodi
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string TipoAnticipo { get; set; }
        public Nullable<bool> swNonRimborsabile { get; set; }
        /// <summary>
        /// Percentages are whole ints, so a value such as 12.5 cannot be stored, and nothing here
        /// keeps them between 0 and 100.
        /// </summary>
        public Nullable<int> PercentualeAnticipo { get; set; }
        public Nullable<int> NottiAnticipo { get; set; }
        public Nullable<int> PercentualePenale { get; set; }
        public Nullable<int> NottiPenale { get; set; }
        public Nullable<bool> swPenaleGiornoArrivo { get; set; }

        public virtual List<cancellationpolicyperiodi> cancellationpolicyperiodi { get; set; }

        public cancellationpolicymetodi()
        {
            this.cancellationpolicyperiodi = new List<cancellationpolicyperiodi>();
        }
    }
}
