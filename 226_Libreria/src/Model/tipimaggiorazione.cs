/*
 * Describes one kind of pay increase with an integer key, a description and a type string, and
 * starts its lists of contract increases and pay items empty rather than null.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tipimaggiorazione
    {
        public tipimaggiorazione()
        {
            this.contrattimaggiorazioni = new List<contrattimaggiorazioni>();
            this.vocipaga = new List<vocipaga>();
        }

        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    
        public virtual List<contrattimaggiorazioni> contrattimaggiorazioni { get; set; }
        public virtual List<vocipaga> vocipaga { get; set; }
    }
}
