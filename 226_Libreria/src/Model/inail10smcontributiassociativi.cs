/*
 * Entity Framework entity for the inail10smcontributiassociativi table, holding a key Id, an
 * optional IdInailContributi beside an aziendeinailcontributi navigation, four nullable decimal
 * amounts and a required Anno.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella inail10smcontributiassociativi
    /// </summary>
    public class inail10smcontributiassociativi
    {
        public int Id { get; set; }
        public int? IdInailContributi { get; set; }
        /// <summary>
        /// These amounts are decimal?, so an unset value reads as null and not as zero.
        /// </summary>
        public decimal? ImportoRegolazione { get; set; }
        public decimal? ImportoAnticipato { get; set; }
        public decimal? NettoRegolazione { get; set; }
        public decimal? ImportoRata { get; set; }
        public int Anno { get; set; }
        public virtual aziendeinailcontributi aziendeinailcontributi { get; set; }
    }
}
