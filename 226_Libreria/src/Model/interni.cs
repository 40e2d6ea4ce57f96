/*
 * Entity Framework entity for the interni table: an int Interno with a Descrizione, held under a
 * required risorse row through IdRisorsa.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella interni
    /// </summary>
    public class interni
    {
        public int Id { get; set; }
        public int IdRisorsa { get; set; }
        public int Interno { get; set; }
        public string Descrizione { get; set; }
        public virtual risorse risorse { get; set; }
    }
}
