/*
 * Entity Framework entity for the interventi table, holding a required DataIntervento and linked
 * to a required tecnici row and, optionally, to an assistenza row.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella interventi
    /// </summary>
    public class interventi
    {
        public int Id { get; set; }
        public int? IdAssistenza { get; set; }
        public int IdTecnici { get; set; }
        public DateTime DataIntervento { get; set; }
        public virtual assistenza assistenza { get; set; }
        public virtual tecnici tecnici { get; set; }
    }
}
