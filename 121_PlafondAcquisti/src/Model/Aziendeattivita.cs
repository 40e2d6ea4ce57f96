/*
 * Plain data holders for the plafond page: an activity header with its list of yearly records, and
 * the flat yearly record itself, which is filled by property copy from database rows. The view
 * model matches Anno against the chosen year and passes TipoCalcoloPlafond and PlafonAnnuo on to
 * the plafond calculation.
 */
using System;
using System.Collections.ObjectModel;

namespace PlafondAcquisti.Model
{
    /// <summary>
    /// A company activity together with bridator yearly settings, one entry per fiscal year.
    /// </summary>
    public class Aziendeattivita : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Zero marks the blank placeholder entry that the provider puts first in the list.
        /// </summary>
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        /// <summary>
        /// This is null on the placeholder entry and an empty collection on loaded activities that
        /// have no yearly rows.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    }
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        /// <summary>
        /// Holds the Id of the activity that owns this yearly record.
        /// </summary>
        public int IdAttivita { get; set; }
        /// <summary>
        /// Compared with the view model's Esercizio to select the record for the year. If several
        /// records share a year, the first match wins.
        /// </summary>
        public int Anno { get; set; }
        public string RegimeContabile { get; set; }
        public string RegimeIVA { get; set; }
        public string RegimeAgrario { get; set; }
        public bool? swVentilazione { get; set; }
        public decimal? ForfetizzazioneIVA { get; set; }
        public decimal? ProRata { get; set; }
        public bool? VersamentoIVTrimestre { get; set; }
        public bool? swIvaSospensione { get; set; }
        public decimal? PlafonAnnuo { get; set; }
        public bool? swAttivitaNoContabile { get; set; }
        public byte? TipoInvioTelematico { get; set; }
        public string ModelloIvaAnnuale { get; set; }
        public string ModelloRedditi { get; set; }
        public bool? AperturaEffettuata { get; set; }
        public bool? ChiusuraEffettuata { get; set; }
        public decimal? AliquotaIRAP { get; set; }
        public string IntraPeriodoAcquisti { get; set; }
        public string IntraPeriodoVendite { get; set; }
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
        public byte? AttivitaBollato { get; set; }
        /// <summary>
        /// Passed together with PlafonAnnuo to MovimentiContabili.GetPlafond when the plafond list
        /// is loaded.
        /// </summary>
        public string TipoCalcoloPlafond { get; set; }
    }
}
