/*
 * Menu entry placed in a module under an IdParent, sorted by Ordine, optionally tied to a program
 * and to a secondary module, and linked to profiles through menuprofili, which the constructor
 * starts as an empty list.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tabmenu
    {
        public int Id { get; set; }
        public byte IdModulo { get; set; }
        /// <summary>
        /// IdParent is a plain int, not nullable, so an entry whose parent is never set reads 0.
        /// </summary>
        public int IdParent { get; set; }
        public short? IdProgramma { get; set; }
        /// <summary>
        /// Ordine is a byte, so ordering values range from 0 to 255.
        /// </summary>
        public byte Ordine { get; set; }
        public string Descrizione { get; set; }
        public string StatusBar { get; set; }
        public bool? Separatore { get; set; }
        public byte? IdModuloSecondario { get; set; }
        public virtual moduli moduli { get; set; }
        public virtual programmi programmi { get; set; }
        public virtual List<menuprofili> menuprofili { get; set; }

        public tabmenu()
        {
            this.menuprofili = new List<menuprofili>();    

        }

    }
}
