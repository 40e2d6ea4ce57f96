/*
 * Splits a datiedililavoratore month by site: for a commessa and a NumeroCantiere it holds
 * ordinary and holiday hours, taxable bases and accruals. Both parent keys are nullable, so a row
 * can exist without either link, and every figure may be null.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datiedililavorocantiere
    /// </summary>
    public class datiedililavorocantiere
    {
        public int Id { get; set; }
        public int? IdDatiEdiliLavoratore { get; set; }
        public int? IdCommessa { get; set; }
        public int? NumeroCantiere { get; set; }
        public decimal? OreOrdinarie { get; set; }
        public decimal? OreFestivita { get; set; }
        public decimal? ImponibileGNF { get; set; }
        public decimal? ImponibileContributivo { get; set; }
        public decimal? AccantonamentoGNF { get; set; }
        public decimal? AccantonamentoFerie { get; set; }
        public decimal? ImponibilprineVane { get; set; }
        public virtual datiedililavoratore datiedililavoratore { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
    }
}
