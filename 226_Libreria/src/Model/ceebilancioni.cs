/*
 * Holds text sections (Introduzione, Commento, Conformita) for one ceebilancio and owns the
 * ceebilancionivalori rows that carry its tabular values.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class ceebilancioni
    {
        /// <summary>
        /// The value list starts empty, so rows can be appended without a null check.
        /// </summary>
        public ceebilancioni()
        {
            this.ceebilancionivalori = new List<ceebilancionivalori>();
        }

        public int Id { get; set; }
        public int IdCeeBilancio { get; set; }
        /// <summary>
        /// Nullable: a row need not point to any prospetto.
        /// </summary>
        public Nullable<int> IdProspetto { get; set; }
        public string Introduzione { get; set; }
        public string Commento { get; set; }
        public string Conformita { get; set; }
        public virtual ceebilancio ceebilancio { get; set; }
        public virtual List<ceebilancionivalori> ceebilancionivalori { get; set; }
    }
}
