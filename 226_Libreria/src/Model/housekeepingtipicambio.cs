/*
 * Entity with a single string Codice and two collections, clifor and prenotazioni. The constructor
 * creates both empty, so new items can be added without null checks.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella housekeepingtipicambio
    /// </summary>
    public class housekeepingtipicambio
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public virtual List<clifor>? clifor { get; set; }
        public virtual List<prenotazioni>? prenotazioni { get; set; }

        public housekeepingtipicambio()
        {
            this.clifor = new List<clifor>();
            this.prenotazioni = new List<prenotazioni>();
        }
    }
}
