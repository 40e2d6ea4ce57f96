/*
 * Entity that belongs to one rapportilavoro through a required int IdRapportoLavoro. It owns a
 * list of ferieassoggettateutilizzo that the constructor creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ferieassoggettate
    /// </summary>
    public class ferieassoggettate
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        /// <summary>
        /// Quantita, ValoreUnitario and both Aliquota fields are decimal?, so null stays distinct
        /// from 0.
        /// </summary>
        public decimal? Quantita { get; set; }
        public decimal? ValoreUnitario { get; set; }
        public decimal? AliquotaTotale { get; set; }
        public decimal? AliquotaDipendente { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual List<ferieassoggettateutilizzo>? ferieassoggettateutilizzo { get; set; }

        public ferieassoggettate()
        {
            this.ferieassoggettateutilizzo = new List<ferieassoggettateutilizzo>();
        }
    }
}
