/*
 * Holds one row of yearly settings, carrying an IdAttivita and an Anno, and is the element type of
 * Aziendeattivita.ListaEsercizi. It has no base class, validation or change notification, so edits
 * to a row raise no events.
 */
using System;

namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Aziendeattivitadatiannuali
    /// </summary>
    public class Aziendeattivitadatiannuali
    {        
        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Aziendeattivitadatiannuali()
        {
        }

        #endregion

        #region Proprietà

        public int Id { get; set; }

        public int IdAttivita { get; set; }

        public int Anno { get; set; }

        /// <summary>
        /// RegimeContabile, RegimeIVA and RegimeAgrario are free strings with no length attribute
        /// or check in this class.
        /// </summary>
        public string RegimeContabile { get; set; }

        public string RegimeIVA { get; set; }

        public string RegimeAgrario { get; set; }

        /// <summary>
        /// Most flags here are bool?, giving three states; null means not set and must be handled
        /// rather than read as false.
        /// </summary>
        public bool? swVentilazione { get; set; }

        /// <summary>
        /// ForfetizzazioneIVA, ProRata and the other decimals are nullable, so a missing value
        /// stays distinct from zero.
        /// </summary>
        public decimal? ForfetizzazioneIVA { get; set; }

        public decimal? ProRata { get; set; }

        public bool? VersamentoIVTrimestre { get; set; }

        public bool? swIvaSospensione { get; set; }

        public decimal? PlafonAnnuo { get; set; }

        /// <summary>
        /// A nullable byte, so any stored code must fit between 0 and 255.
        /// </summary>
        public byte? TipoInvioTelematico { get; set; }

        public string ModelloIvaAnnuale { get; set; }

        public string ModelloRedditi { get; set; }

        public bool? AperturaEffettuata { get; set; }

        public bool? ChiusuraEffettuata { get; set; }

        public decimal? AliquotaIRAP { get; set; }

        public string IntraPeriodoAcquisti { get; set; }

        public string IntraPeriodoVendite { get; set; }

        /// <summary>
        /// Both references are optional, and either may be null on bridator own.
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

        #endregion
    }
}
