/*
 * Holds one year's VAT, accounting, filing and Intrastat settings for a business activity;
 * IdAttivita links the record to its activity and Anno gives the year. An activity keeps these
 * records in its ListaEsercizi, and the VT/VH print picks the one whose Anno equals the printed
 * year. Almost every setting is nullable, so a missing value reads as unset rather than as zero or
 * false.
 */
using System;

namespace LiquidazioneIva.Model;

public class Aziendeattivitadatiannuali
{
    public int Id { get; set; }
    public int IdAttivita { get; set; }
    /// <summary>
    /// Matched against StampaEsercizio; an activity with no record for that year is skipped by the
    /// VT/VH print.
    /// </summary>
    public int Anno { get; set; }
    public string? RegimeContabile { get; set; }
    public string? RegimeIVA { get; set; }
    public string? RegimeAgrario { get; set; }
    public bool? swVentilazione { get; set; }
    public decimal? ForfetizzazioneIVA { get; set; }
    public decimal? ProRata { get; set; }
    public bool? VersamentoIVTrimestre { get; set; }
    public bool? swIvaSospensione { get; set; }
    public decimal? PlafonAnnuo { get; set; }
    //Telematico
    public byte? TipoInvioTelematico { get; set; }
    public string? ModelloIvaAnnuale { get; set; }
    public string? ModelloRedditi { get; set; }
    public bool? AperturaEffettuata { get; set; }
    public bool? ChiusuraEffettuata { get; set; }
    public decimal? AliquotaIRAP { get; set; }
    //Intrastat
    public string? IntraPeriodoAcquisti { get; set; }
    public string? IntraPeriodoVendite { get; set; }
    public int? IdAnagraficaObbligato { get; set; }
    public int? IdAnagraficaDelegato { get; set; }
    /// <summary>
    /// Passed with VersamentoIVTrimestre to LiquidazioneIva.GetLiquidazioneIva when the year's
    /// settlements are read.
    /// </summary>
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
