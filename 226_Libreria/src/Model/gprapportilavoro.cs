/*
 * Ties one rapportilavoro to optional settings: a gpcodiciorario, a gpturni with TurnoDataInizio
 * and TurnoRigo, and a dgpresenze. Each key is nullable and independent, so nothing here forces
 * any particular combination of them.
 */
using System;

namespace Libreria.Model
{
    public class gprapportilavoro
    {
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public Nullable<int> IdGPCodiciOrario { get; set; }
        public Nullable<int> IdGPTurni { get; set; }
        public Nullable<System.DateTime> TurnoDataInizio { get; set; }
        /// <summary>
        /// TurnoRigo is a Nullable&lt;byte&gt;, so it ranges from 0 to 255.
        /// </summary>
        public Nullable<byte> TurnoRigo { get; set; }
        public string Timbratura { get; set; }
        public string OrarioAlternativo { get; set; }
        public Nullable<bool> swStraordinarioExtra { get; set; }
        public Nullable<bool> swOrarioTraslato { get; set; }
        public Nullable<int> IdDGPresenze { get; set; }
        public Nullable<bool> swTipoOrarioAlternativo { get; set; }

        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual gpcodiciorario gpcodiciorario { get; set; }
        public virtual gpturni gpturni { get; set; }
        public virtual dgpresenze dgpresenze { get; set; }
    }
}
