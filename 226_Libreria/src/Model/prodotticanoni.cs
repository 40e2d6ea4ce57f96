/*
 * Entity Framework row for an amount attached to a prodottiinterno record, with Importo, Sconto,
 * Quantita and a StatoFatturazione text, dated by Decorrenza.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prodotticanoni
    /// </summary>
    public class prodotticanoni
    {
        public int Id { get; set; }
        /// <summary>
        /// Nullable, so a row can exist without its prodottiinterno parent, while Decorrenza is
        /// always present.
        /// </summary>
        public int? IdProdottiInterno { get; set; }
        public decimal? Importo { get; set; }
        public decimal? Sconto { get; set; }
        public DateTime Decorrenza { get; set; }
        public string StatoFatturazione { get; set; }
        public int? Quantita { get; set; }
        public virtual prodottiinterno prodottiinterno { get; set; }
    }
}
