/*
 * Holds one cedolinieventi row with a non-nullable IdRapportoLavoro and a rapportilavoro
 * reference. It has a required start date, an optional end date, Tipo and SottoTipo strings, CISOA
 * fields and nullable indemnity amounts. The constructor starts its three collections empty, and
 * no method computes or checks any value.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinieventi
    /// </summary>
    public class cedolinieventi
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public decimal? ImponibileIndennita { get; set; }
        public decimal? RateiIndennita { get; set; }
        public decimal? AltriCompensiIndennita { get; set; }
        public decimal? OreIndennita { get; set; }
        public decimal? FeriePermessiIndennita { get; set; }
        public decimal? PercentualeRiduzioneSolidarietaB { get; set; }
        public decimal? CISOARetrGiornMP { get; set; }
        public decimal? OreLavorabiliMP { get; set; }
        public decimal? OreLavorabiliMedieMP { get; set; }
        /// <summary>
        /// DataInizio cannot be null while DataFine can, and a null DataFine means no end is
        /// stored. Nothing here checks that the end falls on or after the start.
        /// </summary>
        public DateTime DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public string Tipo { get; set; }
        public string SottoTipo { get; set; }
        public string CodiceFiscaleFamiliare { get; set; }
        public string CISOANumProt { get; set; }
        public string CISOANumAut { get; set; }
        public int? CISOANumGiornLavMP { get; set; }
        public string CISOATipoRetrLav { get; set; }
        /// <summary>
        /// These bool? flags are true, false or null, and the reading code decides what null means.
        /// </summary>
        public bool? swIncludiFestivitaCIG { get; set; }
        public bool? swPartoGemellare { get; set; }
        public bool? swEscludi10 { get; set; }
        public virtual List<cedolinieventiedilizia>? cedolinieventiedilizia { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual List<cedolinieventicalcoli>? cedolinieventicalcoli { get; set; }
        public virtual List<giustificativiassenze>? giustificativiassenze { get; set; }

        public cedolinieventi()
        {
            this.cedolinieventiedilizia = new List<cedolinieventiedilizia>();
            this.cedolinieventicalcoli = new List<cedolinieventicalcoli>();
            this.giustificativiassenze = new List<giustificativiassenze>();
        }
    }
}
