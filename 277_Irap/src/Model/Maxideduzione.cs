/*
 * Groups yearly figures for a maxideduzione printout with a list of per-employee rows in Elenco.
 * Both classes only hold values: the head counts, averages, costs, increments and percentages are
 * filled in by callers, and nothing here computes them or checks them against each other. The
 * constructor starts Elenco empty, so rows can be added right away.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace Irap.Model
{
    public class Maxideduzione
    {
        /// <summary>
        /// Counts and averages are decimal, not int, so they can hold fractional values, and every
        /// figure defaults to 0 until assigned.
        /// </summary>
        public decimal NumeroTIFineAnno { get; set; }
        public decimal MediaTIAnno { get; set; }
        public decimal NumeroTOTFineAnno { get; set; }
        public decimal MediaTOTAnno { get; set; }
        public decimal CostoComplessivoAnno { get; set; }
        public decimal CostoComplessivoAnnoPrecedente { get; set; }
        public decimal IncrementoCostoComplessivo { get; set; }
        public decimal CostoAssunzioniTIAnno { get; set; }
        public decimal CostoAssunzioniTINonSvantaggiatiAnno { get; set; }
        public decimal CostoAssunzioniTISvantaggiatiAnno { get; set; }
        public decimal PercentualeCostoNonSvantaggiati { get; set; }
        public decimal PercentualeCostoSvantaggiati { get; set; }
        public decimal IncrementoMinore { get; set; }
        public decimal CostoRapportatoNonSvantaggiati { get; set; }
        public decimal CostoRapportatoSvantaggiati { get; set; }
        public ObservableCollection<ElencoMaxideduzione> Elenco { get; set; }

        public Maxideduzione()
        {
            Elenco = new ObservableCollection<ElencoMaxideduzione>();
        }
    }

    /// <summary>
    /// Holds one employee row. DataLicenziamento is nullable while DataAssunzione is not, so a row
    /// may lack an end date but always carries a start date value.
    /// </summary>
    public class ElencoMaxideduzione
    {
        public int Matricola { get; set; }
        public string Dipendente { get; set; }
        public DateTime DataAssunzione { get; set; }
        public DateTime? DataLicenziamento { get; set; }
        public decimal Costo { get; set; }
        public bool swSvantaggiato { get; set; }
        public bool swTI { get; set; }
        public decimal NumeroGiorni { get; set; }
        public decimal PercentualePartTime { get; set; }
    }
}
