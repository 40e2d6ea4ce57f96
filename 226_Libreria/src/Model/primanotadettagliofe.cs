/*
 * Entity Framework row for a detail line of a primanota entry, holding Quantita, PrezzoUnitario
 * and PrezzoTotale under a codiciiva code.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella primanotadettagliofe
    /// </summary>
    public class primanotadettagliofe
    {
        public int Id { get; set; }
        public string CodiceIva { get; set; }
        public int? IdPrimaNota { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        /// <summary>
        /// Stored rather than computed here, so it equals Quantita times PrezzoUnitario (3 × 2.50 =
        /// 7.50) only if the code writing the row set it that way.
        /// </summary>
        public decimal? PrezzoTotale { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual primanota primanota { get; set; }
    }
}
