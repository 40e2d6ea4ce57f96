/*
 * Entity Framework row tied to one agenda record by a required IdAgenda, with two required dates
 * and a Stato flag.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella promemoria
    /// </summary>
    public class promemoria
    {
        public int Id { get; set; }
        public int IdAgenda { get; set; }
        public DateTime DataScadenza { get; set; }
        public DateTime DataNotifica { get; set; }
        /// <summary>
        /// Plain bool, so a new row starts as false.
        /// </summary>
        public bool Stato { get; set; }
        public virtual agenda agenda { get; set; }
    }
}
