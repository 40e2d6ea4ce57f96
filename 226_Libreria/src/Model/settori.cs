/*
 * Entity Framework entity with Descrizione and Tipo and three navigation collections, contratti,
 * qualifiche and settoricontributi.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella settori
    /// </summary>
    public class settori
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public virtual List<contratti>? contratti { get; set; }
        public virtual List<qualifiche>? qualifiche { get; set; }
        public virtual List<settoricontributi>? settoricontributi { get; set; }

        /// <summary>
        /// All three lists start empty, so a new settori can take children at once without null
        /// checks.
        /// </summary>
        public settori()
        {
            this.contratti = new List<contratti>();
            this.qualifiche = new List<qualifiche>();
            this.settoricontributi = new List<settoricontributi>();
        }
    }
}
