/*
 * Gives a Valore for one livelli level, effective from Decorrenza. IdLivello and Decorrenza are
 * non-nullable, so each row needs both, while Valore may be null.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrprevedi
    /// </summary>
    public class ctrprevedi
    {
        public int Id { get; set; }
        public int IdLivello { get; set; }
        public decimal? Valore { get; set; }
        public DateTime Decorrenza { get; set; }
        public virtual livelli livelli { get; set; }
    }
}
