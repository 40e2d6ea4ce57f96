/*
 * Holds one receipt row linked to a tabellafe entry, with its receipt guid, message type, download
 * time, file name and a result or reject text.
 */
using System;

namespace Libreria.Model
{
    public class tabellafericevute
    {
        public int Id { get; set; }
        public int IdTabellaFe { get; set; }
        public string ReceiptGuid { get; set; }
        public string TipoMessaggio { get; set; }
        /// <summary>
        /// DataScarico is a non-nullable DateTime, so when it is never set it reads
        /// DateTime.MinValue rather than null.
        /// </summary>
        public DateTime DataScarico { get; set; }
        public string NomeFile { get; set; }
        public string ResultOrRejectReason { get; set; }
        /// <summary>
        /// swScaricato is bool?, so null is a third stored state, separate from false, and readers
        /// must decide how to treat it.
        /// </summary>
        public bool? swScaricato { get; set; }
        public virtual tabellafe tabellafe { get; set; }

    }
}
