/*
 * Holds one year of settings for an activity, identified by IdAttivita and Anno. These cover
 * accounting, VAT and farm regimes, VAT figures, return models, opening and closing status, the
 * IRAP rate, intra-EU periods and flags, the obliged and delegated persons, and the last
 * stamped-book date. The auto-properties raise no change notification themselves. The nullable
 * flags keep "not set" apart from false.
 */
using Libreria;
using System.Xml.Serialization;

namespace DichiarazioneRedditi.Model
{
    public class Aziendeattivitadatiannuali : ZENRELORModel
    {
        public int Id { get; set; }
        /// <summary>
        /// Refers to Aziendeattivita.Id, which has the same int type.
        /// </summary>
        public int IdAttivita { get; set; }

        public int Anno { get; set; }

        public string RegimeContabile { get; set; } // Ordinario o semplificato

        public string RegimeIVA { get; set; }

        public string RegimeAgrario { get; set; }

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
        /// Both person keys are nullable, so a year can have neither an obliged nor a delegated
        /// person recorded.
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

		public DateTime? UltimoBollato { get; set; }
	}
}
