/*
 * Entity Framework parent entity with a Descrizione, a Modulo and a list of
 * segnalibrifiltritabelle rows that refer back through IdSegnalibriFiltri.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella segnalibrifiltri
    /// </summary>
    public class segnalibrifiltri
    {
        public int Id { get; set; }
        public string? Descrizione { get; set; }
        public string Modulo { get; set; }
        public virtual List<segnalibrifiltritabelle>? segnalibrifiltritabelle { get; set; }

        /// <summary>
        /// The list starts empty so table names can be added before the parent is saved.
        /// </summary>
        public segnalibrifiltri()
        {
            this.segnalibrifiltritabelle = new List<segnalibrifiltritabelle>();
        }
    }
}
