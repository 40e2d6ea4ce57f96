/*
 * EF entity for table aziendeattivitadatiannuali that holds settings per Anno for the
 * aziendeattivita row given by the required IdAttivita. Most columns are nullable bools, bytes,
 * ints and decimals. It has no constructor and no collections, only three reference navigations.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeattivitadatiannuali
    /// </summary>
    public class aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int? IdAnagraficaObbligato { get; set; }
        public int? IdAnagraficaDelegato { get; set; }
        /// <summary>
        /// The decimal? values ForfetizzazioneIVA, ProRata, PlafonAnnuo and AliquotaIRAP have no
        /// range or scale check in this class.
        /// </summary>
        public decimal? ForfetizzazioneIVA { get; set; }
        public decimal? ProRata { get; set; }
        public decimal? PlafonAnnuo { get; set; }
        public decimal? AliquotaIRAP { get; set; }
        /// <summary>
        /// Anno is a non-nullable int that starts at 0 on a new instance, so a row saved without
        /// setting it stores 0 instead of failing.
        /// </summary>
        public int Anno { get; set; }
        public bool? AperturaEffettuata { get; set; }
        public bool? ChiusuraEffettuata { get; set; }
        public string RegimeIVA { get; set; }
        public string RegimeContabile { get; set; }
        public string RegimeAgrario { get; set; }
        public bool? swVentilazione { get; set; }
        public bool? VersamentoIVTrimestre { get; set; }
        public bool? swIvaSospensione { get; set; }
        /// <summary>
        /// byte? columns such as TipoInvioTelematico and AttivitaBollato hold 0 to 255, or null.
        /// </summary>
        public byte? TipoInvioTelematico { get; set; }
        public string ModelloIvaAnnuale { get; set; }
        public string ModelloRedditi { get; set; }
        public string IntraPeriodoAcquisti { get; set; }
        public string IntraPeriodoVendite { get; set; }
        public string PeriodicitaIva { get; set; }
        public bool? ContabilitaPressoTerzi { get; set; }
        public bool? IntraCessazioneVariazioneAttivita { get; set; }
        public bool? IntraValoreAnnuoArrivi { get; set; }
        public bool? IntraValoreAnnuoSpedizioni { get; set; }
        public int? IntraSezioneDogana { get; set; }
        public byte? AttivitaBollato { get; set; }
        public string TipoCalcoloPlafond { get; set; }
        public string FERegimeFiscale { get; set; }
        public bool? PrimoAnnoContabilitaPressoTerzi { get; set; }
        public bool? IntraPrimoAnno { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        /// <summary>
        /// Two navigations share the type anagrafica. The suffixed one matches
        /// IdAnagraficaDelegato, which leaves the unsuffixed one beside IdAnagraficaObbligato.
        /// </summary>
        public virtual anagrafica anagrafica_IdAnagraficaDelegato { get; set; }
    }
}
