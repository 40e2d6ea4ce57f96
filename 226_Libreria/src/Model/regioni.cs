/*
 * Holds a region with its description and two numeric codes, and owns two lists that the
 * constructor creates empty.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class regioni
    {
        public regioni()
        {
            this.irpefregionale = new List<irpefregionale>();
            this.irpefregionaledetrazioni = new List<irpefregionaledetrazioni>();
        }
        /// <summary>
        /// Id is a byte, so at most 256 distinct region keys fit.
        /// </summary>
        public byte Id { get; set; }
        public string Descrizione { get; set; }
        public short CodiceErario { get; set; }
        public short CodiceIstat { get; set; }
        public virtual List<irpefregionale> irpefregionale { get; set; }
        public virtual List<irpefregionaledetrazioni> irpefregionaledetrazioni { get; set; }
    }
}
