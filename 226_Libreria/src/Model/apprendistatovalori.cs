/*
 * Holds an Entity Framework row: a decimal Valore and its Tipo, linked by three key columns to the
 * rows its virtual navigations reach.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella apprendistatovalori
    /// </summary>
    public class apprendistatovalori
    {
        public int Id { get; set; }
        /// <summary>
        /// Only IdApprendistatoAnzianita can be null; IdElemento and IdLivello are 0 until set.
        /// </summary>
        public int? IdApprendistatoAnzianita { get; set; }
        public int IdElemento { get; set; }
        public int IdLivello { get; set; }
        public string Tipo { get; set; }
        public decimal Valore { get; set; }
        public virtual apprendistatoanzianita apprendistatoanzianita { get; set; }
        public virtual elementiretributivi elementiretributivi { get; set; }
        public virtual livelli livelli { get; set; }
    }
}
