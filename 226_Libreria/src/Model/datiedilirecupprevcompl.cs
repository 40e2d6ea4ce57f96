/*
 * Records one recovered amount under a datiedililavoratore record for its own Anno and Mese, split
 * into worker, voluntary and company shares plus a QuotaTFR and a Rivalutazione. Unlike the
 * parent, year and month are nullable here.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datiedilirecupprevcompl
    /// </summary>
    public class datiedilirecupprevcompl
    {
        public int Id { get; set; }
        public int? IdDatiEdiliLavoratore { get; set; }
        public int? Anno { get; set; }
        public int? Mese { get; set; }
        public decimal? ContributoLavoratore { get; set; }
        public decimal? ContributoVolontario { get; set; }
        public decimal? ContributoDitta { get; set; }
        public decimal? QuotaTFR { get; set; }
        public decimal? Rivalutazione { get; set; }
        public virtual datiedililavoratore datiedililavoratore { get; set; }
    }
}
