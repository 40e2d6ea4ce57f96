/*
 * Plain data holder for the settings of one year (Anno) belonging to the record given by
 * IdAttivita. It has no logic of its own, so nothing checks the values or their combinations.
 */
using System;

namespace Primanota.Model
{
    public class Aziendeattivitadatiannuali
    {
        public Int32 Id { get; set; }
        public Int32 IdAttivita { get; set; }
        /// <summary>
        /// Non-nullable, so a row built without a year has Anno 0.
        /// </summary>
        public Int32 Anno { get; set; }
        public string RegimeContabile { get; set; }
        public string RegimeIVA { get; set; }
        public string RegimeAgrario { get; set; }
        /// <summary>
        /// The flags from here on are nullable bools with three states: true, false and null for
        /// not set. Code that reads them must handle null separately from false.
        /// </summary>
        public bool? swVentilazione { get; set; }
        public decimal? ForfetizzazioneIVA { get; set; }
        public decimal? ProRata { get; set; }
        public bool? VersamentoIVTrimestre { get; set; }
        public bool? swIvaSospensione { get; set; }
        public decimal? PlafonAnnuo { get; set; }
        public byte? TipoInvioTelematico { get; set; }
        public string ModelloIvaAnnuale { get; set; }
        public string ModelloRedditi { get; set; }
        public bool? AperturaEffettuata { get; set; }
        public bool? ChiusuraEffettuata { get; set; }
        public decimal? AliquotaIRAP { get; set; }
        public string IntraPeriodoAcquisti { get; set; }
        public string IntraPeriodoVendite { get; set; }
        /// <summary>
        /// Optional ids of two other records; null when unset.
        /// </summary>
        public int? IdAnagraficaObbligato { get; set; }
        public int? IdAnagraficaDelegato { get; set; }
        public string PeriodicitaIva { get; set; }
        public bool? ContabilitaPressoTerzi { get; set; }
        public bool? PrimoAnnoContabilitaPressoTerzi { get; set; }
        public bool? IntraPrimoAnno { get; set; }
        public bool? IntraCessazioneVariazioneAttivita { get; set; }
        public bool? IntraValoreAnnuoArrivi { get; set; }
        public bool? IntraValoreAnnuoSpedizioni { get; set; }
        public int? IntraSezioneDogana { get; set; }
        /// <summary>
        /// Nullable date; null means no value has been stored.
        /// </summary>
        public DateTime? UltimoBollato { get; set; }
    }
}
