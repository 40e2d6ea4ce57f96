/*
 * Records an Esistenza amount for a deposito and movimentimagazzinoarticoli pair. Both ids and the
 * amount are nullable, so any of them can be unset.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentimagazzinoesistenza
    /// </summary>
    public class movimentimagazzinoesistenza
    {
        public int Id { get; set; }
        public int? IdDeposito { get; set; }
        public int? Idmovimentimagazzinoarticoli { get; set; }
        public decimal? Esistenza { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual movimentimagazzinoarticoli movimentimagazzinoarticoli { get; set; }
    }
}
