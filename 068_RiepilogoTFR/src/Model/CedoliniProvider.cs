/*
 * Plain data shapes for a payslip and its related rows: a CedoliniProvider carries identifiers, a
 * month and two IQueryable sequences, one of CedoliniPiedeProvider rows and one of
 * CedolinoTFRProvider rows. Because those sequences are IQueryable, nothing is read until a caller
 * enumerates them, and each enumeration may evaluate the source again.
 */
using System.Linq;

namespace RiepilogoTFR.Model
{
    public class CedoliniProvider
    {
        public int IdRLV { get; set; }
        public int Id { get; set; }
        public int MeseCompetenza { get; set; }
        public IQueryable<CedoliniPiedeProvider> CedolinoPiede { get; set; }
        public IQueryable<CedolinoTFRProvider> CedolinoTFR { get; set; }
    }
    public class CedoliniPiedeProvider
    {
        public int IdCedolino { get; set; }
        /// <summary>
        /// Every amount is nullable, and C# arithmetic with a null yields null, so 10m + null is
        /// null unless callers coalesce first.
        /// </summary>
        public decimal? ContributoIvsTfrAzienda { get; set; }
        public decimal? ContributoIvsTfrFondo { get; set; }
        public decimal? AccantonamentoTfrAzienda { get; set; }
        public decimal? AnticipiTfr { get; set; }
        public decimal? AccontiTfr { get; set; }
        public decimal? TFRFondi { get; set; }
        public decimal? TFRTesoreria { get; set; }
        public decimal? TFRTesoreriaArretrati { get; set; }
        public decimal? AccantonamentoTFRTesoreria { get; set; }
        public decimal? QuotaRecuperataTesoreria { get; set; }
        public decimal? RecuperoTesoreria { get; set; }
        public decimal? RivalutazioneTesoreria { get; set; }
        public decimal? ImpostaSostitutivaTesoreria { get; set; }
        public decimal? AccantonamentoTfrFondo { get; set; }
        public decimal? ArretratiTesoreria { get; set; }

    }

    public class CedolinoTFRProvider
    {

        /// <summary>
        /// Nullable here but a plain int in CedoliniPiedeProvider; comparing a null IdCedolino with
        /// an int Id gives false.
        /// </summary>
        public int? IdCedolino { get; set; }
        public decimal? TFRErogato { get; set; }
        public decimal? AnticipiAnnoCorrente { get; set; }
        public decimal? AnticipiAnnoPrecedente { get; set; }
        public decimal? RivalutazioneAnnoLorda { get; set; }
        public decimal? ImpostaSostitutiva { get; set; }

    }

}
