/*
 * Holds the prices for one tipipuntiaddebito record within one ctrhotelstagioni record: Prezzo,
 * Prezzo1, PrezzoMensile and PrezzoStagionale, each a nullable decimal.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelprezzipda
    /// </summary>
    public class ctrhotelprezzipda
    {
        public int Id { get; set; }
        public int? IdTipiPuntiAddebito { get; set; }
        public int? IdCtrhotelStagioni { get; set; }
        public decimal? Prezzo { get; set; }
        public decimal? Prezzo1 { get; set; }
        public decimal? PrezzoMensile { get; set; }
        public decimal? PrezzoStagionale { get; set; }
        /// <summary>
        /// RiferimentoPrezzo is a required short, so a new instance holds 0 until it is set. This
        /// class does not decide which price that value selects.
        /// </summary>
        public short RiferimentoPrezzo { get; set; }
        public virtual tipipuntiaddebito tipipuntiaddebito { get; set; }
        public virtual ctrhotelstagioni ctrhotelstagioni { get; set; }
    }
}
