/*
 * Defines a cespiti voce by Codice and Descrizione, optionally links it to a cespitiraccordi
 * account mapping, and lists its groups, yearly coefficients and the cespiti classified under it.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class cespitivoci
    {
        /// <summary>
        /// All three collections start empty, so code can add groups, coefficients or cespiti at
        /// once.
        /// </summary>
        public cespitivoci()
        {
            this.cespitigruppi = new List<cespitigruppi>();
            this.cespiticoefficienti = new List<cespiticoefficienti>();
            this.cespitianagrafica = new List<cespitianagrafica>();
        }

        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public Nullable<bool> Riduzione502008 { get; set; }
        /// <summary>
        /// Nullable, so a voce can exist with no account mapping; the cespitiraccordi navigation is
        /// then expected to be null.
        /// </summary>
        public Nullable<int> IdCespitiRaccordi { get; set; }
        public virtual cespitiraccordi cespitiraccordi { get; set; }
        public virtual List<cespitigruppi> cespitigruppi { get; set; }
        public virtual List<cespiticoefficienti> cespiticoefficienti { get; set; }
        public virtual List<cespitianagrafica> cespitianagrafica { get; set; }
    }
}
