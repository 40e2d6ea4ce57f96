/*
 * Entity Framework row with a smaller set of amounts for an aziende record, optionally tied to
 * soggettiestinti through IdEstinto, with no collections and no constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella quadrost
    /// </summary>
    public class quadrost
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int? IdEstinto { get; set; }
        /// <summary>
        /// All eight amounts are decimal?, so null means unset; ImportoVersato 200 plus a null
        /// Interessi gives null unless each is coalesced with ?? 0.
        /// </summary>
        public decimal? RitenuteOperate { get; set; }
        public decimal? CreditiRecuperati { get; set; }
        public decimal? ImportiScomputo { get; set; }
        public decimal? VersamentiInEccesso { get; set; }
        public decimal? CreditiUtilizzati { get; set; }
        public decimal? ImportoVersato { get; set; }
        public decimal? Interessi { get; set; }
        public decimal? ImportoSospensioneCovid { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual soggettiestinti soggettiestinti { get; set; }
    }
}
