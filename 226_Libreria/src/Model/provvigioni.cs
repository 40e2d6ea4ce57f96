/*
 * Entity Framework row holding Imponibile and ImportoProvvigioni for one agenti record, optionally
 * tied to a movimentimagazzino row, with provvigionifatturaagente children in a list the
 * constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella provvigioni
    /// </summary>
    public class provvigioni
    {
        public int Id { get; set; }
        public int? Idmovimentimagazzino { get; set; }
        public int IdAgente { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? ImportoProvvigioni { get; set; }
        /// <summary>
        /// bool?: null and false differ, so code honouring swCalcoloBloccato should test it with ==
        /// true.
        /// </summary>
        public bool? swCalcoloBloccato { get; set; }
        public virtual movimentimagazzino movimentimagazzino { get; set; }
        public virtual agenti agenti { get; set; }
        public virtual List<provvigionifatturaagente>? provvigionifatturaagente { get; set; }

        public provvigioni()
        {
            this.provvigionifatturaagente = new List<provvigionifatturaagente>();
        }
    }
}
