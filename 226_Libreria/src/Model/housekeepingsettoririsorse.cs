/*
 * Entity assigning a required risorse to an optional housekeepingtabelle row between two required
 * dates.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella housekeepingsettoririsorse
    /// </summary>
    public class housekeepingsettoririsorse
    {
        public int Id { get; set; }
        public int? IdSettore { get; set; }
        public int IdRisorsa { get; set; }
        /// <summary>
        /// Both dates are non-nullable, and this class enforces no order between them.
        /// </summary>
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public virtual housekeepingtabelle housekeepingtabelle { get; set; }
        public virtual risorse risorse { get; set; }
    }
}
