/*
 * Plain data row with no behaviour: it is identified by Id and tied to an activity by IdAttivita
 * and to a year by Anno, and it carries that year's settings for the activity. Only those three
 * keys are non-nullable. Every other property may be null, so an unset value stays distinct from
 * zero, false or an empty string. Nothing in the class validates its values or checks how they
 * relate to each other.
 */
using System.ComponentModel.DataAnnotations;

namespace Intrastat.Model
{
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
        public string? RegimeContabile { get; set; }
        public string? RegimeIVA { get; set; }
        public string? RegimeAgrario { get; set; }
        /// <summary>
        /// Nullable bools like this one have three states, so code reading them has to decide what
        /// an unset null means rather than treating it as false.
        /// </summary>
        public bool? swVentilazione { get; set; }
        public decimal? ForfetizzazioneIVA { get; set; }
        public decimal? ProRata { get; set; }
        public bool? VersamentoIVTrimestre { get; set; }
        public bool? swIvaSospensione { get; set; }
        public decimal? PlafonAnnuo { get; set; }
        public byte? TipoInvioTelematico { get; set; }
        public string? ModelloIvaAnnuale { get; set; }
        public string? ModelloRedditi { get; set; }
        public bool? AperturaEffettuata { get; set; }
        public bool? ChiusuraEffettuata { get; set; }
        public decimal? AliquotaIRAP { get; set; }
        public string? IntraPeriodoAcquisti { get; set; }
        public string? IntraPeriodoVendite { get; set; }
        public int? IdAnagraficaObbligato { get; set; }
        public int? IdAnagraficaDelegato { get; set; }
        public string? PeriodicitaIva { get; set; }
        public bool? ContabilitaPressoTerzi { get; set; }
        public bool? PrimoAnnoContabilitaPressoTerzi { get; set; }
        public bool? IntraPrimoAnno { get; set; }
        public bool? IntraCessazioneVariazioneAttivita { get; set; }
        public bool? IntraValoreAnnuoArrivi { get; set; }
        public bool? IntraValoreAnnuoSpedizioni { get; set; }
        public int? IntraSezioneDogana { get; set; }
        public DateTime? UltimoBollato { get; set; }
    }
}
