/*
 * Holds totals for one described row as nullable decimals, so null can mark a missing figure
 * separately from 0. These are plain auto-properties that raise no change notification, and
 * nothing is computed here.
 */
using System;

namespace Edilizia.Model
{
    public class RiepilogoCantiere
    {



        public string Descrizione { get; set; }
        public Decimal? AccantonamentoFerie { get; set; }

        public Decimal? AccantonamentoGNF { get; set; }

        public Decimal? ImponibileContributivo { get; set; }

        public Decimal? ImponibileGNF { get; set; }

        public Decimal? ImponibilprineVane { get; set; }

        public Decimal? OreFestivita { get; set; }

        public Decimal? OreOrdinarie { get; set; }

        public Decimal? ConguaglioRimborso { get; set; }

        public decimal? OreAssenzeIngiustificate { get; set; }

        public decimal? OreCarenza { get; set; }

        public decimal? OreMalattiaInfortunio { get; set; }



    }
}
