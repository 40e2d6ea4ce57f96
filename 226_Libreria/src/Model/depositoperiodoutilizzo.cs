/*
 * Holds one row attached to a single deposito through the required IdDeposito, and appears in that
 * deposit's depositoperiodoutilizzo list.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella depositoperiodoutilizzo
    /// </summary>
    public class depositoperiodoutilizzo
    {
        public int Id { get; set; }
        public int IdDeposito { get; set; }
        public virtual deposito deposito { get; set; }
    }
}
