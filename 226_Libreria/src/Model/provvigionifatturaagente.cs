/*
 * Entity Framework row linking a provvigioni record, required through IdProvvigione, to an
 * optional partite record, with an ImportoFatturaAgente amount.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella provvigionifatturaagente
    /// </summary>
    public class provvigionifatturaagente
    {
        public int Id { get; set; }
        public int IdProvvigione { get; set; }
        /// <summary>
        /// Nullable, so the row can exist before any partite link is set.
        /// </summary>
        public int? IdPartita { get; set; }
        public decimal? ImportoFatturaAgente { get; set; }
        public virtual provvigioni provvigioni { get; set; }
        public virtual partite partite { get; set; }
    }
}
