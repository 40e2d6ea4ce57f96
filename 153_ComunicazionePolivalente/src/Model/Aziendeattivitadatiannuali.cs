using System;

namespace ComunicazionePolivalente.Model;

/// <summary>
/// Classe che definisce i dati dell'entita Aziendeattivitadatiannuali
/// </summary>
public class Aziendeattivitadatiannuali
{
    /// <summary>
    ///  Id autoincrementale nella tabella
    /// </summary>
    public int Id { get; set; }
    /// <summary>
    /// ID parent classe <see cref="Aziendeattivita"/>
    /// </summary>
    public int IdAttivita { get; set; }
    /// <summary>
    /// Anno del esercizio contabile
    /// </summary>
    public int Anno { get; set; }
    /// <summary>
    /// Regime contabile in essere per le attività.
    /// </summary>
    public string? RegimeContabile { get; set; }
    /// <summary>
    /// Regime iva.
    /// </summary>
    public string? RegimeIVA { get; set; }
    /// <summary>
    /// Regime agrario
    /// </summary>
    public string? RegimeAgrario { get; set; }
    /// <summary>
    /// Flag se ventilazione
    /// </summary>
    public bool? swVentilazione { get; set; }
    /// <summary>
    /// Percentuale di forfetizzazione
    /// </summary>
    public decimal? ForfetizzazioneIVA { get; set; }
    /// <summary>
    /// Percentuale di detraibilita per le operazioni promiscue
    /// </summary>
    public decimal? ProRata { get; set; }
    /// <summary>
    /// Flag se versamento trimestrale
    /// </summary>
    public bool? VersamentoIVTrimestre { get; set; }
    /// <summary>
    /// Nullable flags here and below keep "not set" (null) distinct from an explicit false for the
    /// year.
    /// </summary>
    public bool? swIvaSospensione { get; set; }
    public decimal? PlafonAnnuo { get; set; }
    public byte? TipoInvioTelematico { get; set; }
    public string? ModelloIvaAnnuale { get; set; }
    public string? ModelloRedditi { get; set; }
    /// <summary>
    /// Two separate flags, so opening and closing of the year are tracked independently.
    /// </summary>
    public bool? AperturaEffettuata { get; set; }
    public bool? ChiusuraEffettuata { get; set; }
    /// <summary>
    /// Percentuale delle aliquota Irap
    /// </summary>
    public decimal? AliquotaIRAP { get; set; }
    public string? IntraPeriodoAcquisti { get; set; }
    public string? IntraPeriodoVendite { get; set; }
    /// <summary>
    /// Both links are nullable; null means no person is attached for this year. They are
    /// independent of each other.
    /// </summary>
    public int? IdAnagraficaObbligato { get; set; }
    public int? IdAnagraficaDelegato { get; set; }
    /// <summary>
    /// Se la liquidazione è di tipo mensile o trimestrale.
    /// </summary>
    public string? PeriodicitaIva { get; set; }
    /// <summary>
    /// Flag se presente una controbilita presso terzi
    /// </summary>
    public bool? ContabilitaPressoTerzi { get; set; }
    /// <summary>
    /// Flag se primo anno di controbilita presso terzi
    /// </summary>
    public bool? PrimoAnnoContabilitaPressoTerzi { get; set; }
    /// <summary>
    /// Nullable so that a year with no answer on the Intra settings is not read as false.
    /// </summary>
    public bool? IntraPrimoAnno { get; set; }
    public bool? IntraCessazioneVariazioneAttivita { get; set; }
    public bool? IntraValoreAnnuoArrivi { get; set; }
    public bool? IntraValoreAnnuoSpedizioni { get; set; }
    public int? IntraSezioneDogana { get; set; }
    /// <summary>
    /// Null when no date is stored for the year.
    /// </summary>
    public DateTime? UltimoBollato { get; set; }

}
