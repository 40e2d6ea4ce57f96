/*
 * Holds one row of totals, keyed by Id and the Dipendente text, as nullable decimals covering
 * taxable bases, GNF amounts, a conguaglio and hour counts by kind. Null and 0 stay distinct, and
 * adding two of these with + gives null if either is null.
 */
using System;

namespace Edilizia.Model
{
    public class RiepilogoDipendente
    {
        public int Id { get; set; }
        public string Dipendente { get; set; }




        public Decimal? ImponibileContributivo { get; set; }
        public Decimal? ImponibileGNF { get; set; }
        public Decimal? ImponibileTFR { get; set; }



        public Decimal? GNF { get; set; }
        public Decimal? GNFMalInf { get; set; }
        public Decimal? ConguaglioRimborso { get; set; }


        public Decimal? OreOrdinarie { get; set; }
        public Decimal? OreMalattia { get; set; }

        public Decimal? OreInfortunio { get; set; }
        public Decimal? OreCarenza { get; set; }
        public Decimal? OreFerie { get; set; }
        public Decimal? OreCig { get; set; }
        public Decimal? OreCongedi { get; set; }
        public Decimal? OrePermNonRetr { get; set; }
        public Decimal? OreAssenze { get; set; }
        public Decimal? OreAssenzeNonGiust { get; set; }

    }
}
