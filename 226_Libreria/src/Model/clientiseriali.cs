/*
 * Stores one serial and its Stato for a clientiinterno customer and lists the attivazioni recorded
 * against it.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class clientiseriali
    {
        /// <summary>
        /// The attivazioni list starts empty, so a new serial has no activations until some are
        /// added.
        /// </summary>
        public clientiseriali()
        {
            this.attivazioni = new List<attivazioni>();
        }

        public int Id { get; set; }
        public int IdClientiInterno { get; set; }
        public string Seriale { get; set; }
        public string Stato { get; set; }
        public virtual clientiinterno clientiinterno { get; set; }
        public virtual List<attivazioni> attivazioni { get; set; }
    }
}
