/*
 * Records one module, by IdModulo, enabled for a clientiinterno customer, with an optional expiry
 * date and an Endpoint string.
 */
using System;

namespace Libreria.Model
{
    public partial class clientimoduli
    {
        public int Id { get; set; }
        public int IdClientiInterno { get; set; }
        public int IdModulo { get; set; }
        /// <summary>
        /// Nullable, so a module can have no expiry date; null is not the same as a past date.
        /// </summary>
        public Nullable<System.DateTime> DataScadenza { get; set; }
        public string Endpoint { get; set; }
        public virtual clientiinterno clientiinterno { get; set; }
    }
}
