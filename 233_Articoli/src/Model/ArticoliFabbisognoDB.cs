/*
 * Plain property bag with no behaviour: three strings identify the row, Quantita is a required
 * decimal while Esistenza, MargineScorta, QuantitaFabbisogno, ValoreUnitario and Totale are
 * nullable, and nothing here computes Totale from the others.
 */
using System;
using LibreriaMagazzino.Model;
using Articoli.Model;

namespace Articoli.Model
{
    public class ArticoliFabbisognoDB
    {
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public Decimal Quantita { get; set; }
        public Decimal? Esistenza { get; set; }
        public Decimal? MargineScorta { get; set; }
        public Decimal? QuantitaFabbisogno { get; set; }
        public Decimal? ValoreUnitario { get; set; }
        public Decimal? Totale { get; set; }


    }
}
