/*
 * Groups, per VAT code, costs and revenues split into inside or outside the CEE and into mixed
 * items. It also holds a cost ratio, taxable receipts, deductible costs, the previous and current
 * cost credit and a taxable base. Every amount is a non-nullable decimal, so a missing figure
 * reads as 0. No formula links the fields here.
 */
using Libreria;

namespace DichiarazioneRedditi.Model
{
    public class Dati74ter : ZENRELORModel
    {
        public string CodiceIva { get; set; }

        public decimal CostiDentroCEE { get; set; }

        public decimal CostiMistiDentroCEE { get; set; }

        public decimal CostiFuoriCEE { get; set; }

        public decimal CostiMistiFuoriCEE { get; set; }

        public decimal CostiMisti { get; set; }

        public decimal RicaviDentroCEE { get; set; }

        public decimal RicaviMistiDentroCEE { get; set; }

        public decimal RicaviFuoriCEE { get; set; }

        public decimal RapportoCostiL { get; set; }

        public decimal CorrispettiviImponibileM { get; set; }

        public decimal CostiDeducibiliP { get; set; }

        public decimal CorrispettiviImponibile { get; set; }

        public decimal CreditoCostoPrecedente { get; set; }

        public decimal CreditoCosto { get; set; }

        public decimal BaseImponibile { get; set; }
    }
}
