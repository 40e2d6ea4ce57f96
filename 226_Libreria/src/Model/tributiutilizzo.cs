/*
 * Records how much of a tribute is used. It has optional links to a delegation, to a source
 * tribute and to a source usage row of the same class, which lets usage rows form chains.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tributiutilizzo
    {
        public int Id { get; set; }
        public int IdTributi { get; set; }
        public string Provenienza { get; set; }
        public decimal Importo { get; set; }
        public Nullable<int> IdDelega { get; set; }
        public Nullable<int> IdTributoProvenienza { get; set; }
        public Nullable<bool> swManuale { get; set; }
        public string Note { get; set; }
        public Nullable<int> IdUtilizzoProvenienza { get; set; }
    
        public virtual tributi tributi { get; set; }
        public virtual deleghe deleghe { get; set; }
        /// <summary>
        /// This is a second reference to tributi, separate from the one above. It goes with the
        /// nullable IdTributoProvenienza, so a row can point at two different tribute records.
        /// </summary>
        public virtual tributi tributi_IdTributoProvenienza { get; set; }
        /// <summary>
        /// Self-reference; bridator inverse is the plural collection below, which is not initialised
        /// here.
        /// </summary>
        public virtual tributiutilizzo tributiutilizzo_IdUtilizzoProvenienza { get; set; }
        public virtual List<tributiutilizzo> tributiutilizzo_IdUtilizzoProvenienzas { get; set; }
    }
}
