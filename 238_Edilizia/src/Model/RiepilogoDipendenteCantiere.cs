using System;

namespace Edilizia.Model
{
    /// <summary>
    /// One row per worker and job site; IdDipendente and Commessa together identify the row, and
    /// Commessa holds the site text, not bridator id.
    /// </summary>
    public class RiepilogoDipendenteCantiere
    {
        public int IdDipendente { get; set; }
        public string Commessa { get; set; }

        public Decimal? OreFeste { get; set; }

        public Decimal? OreOrdinarie { get; set; }

        public Decimal? ImponibileGNF { get; set; }

        public Decimal? ImponibileContributivo { get; set; }

        public Decimal? AccantonamentoFerie { get; set; }

        public Decimal? AccantonamentoGNF { get; set; }
    }
}
