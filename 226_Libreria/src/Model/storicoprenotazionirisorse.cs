/*
 * Resource assigned under a history detail row. It holds guest counts split into bands, adult and
 * child prices, a date and time range, and housekeeping and restaurant notes.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazionirisorse
{
    public int Id { get; set; }
    public int IdPrenotazioniStoricoDettaglio { get; set; }
    public int IdRisorsa { get; set; }
    /// <summary>
    /// NumeroOspiti is required, while the per-band counts below are nullable. Nothing here keeps
    /// NumeroOspiti equal to their sum.
    /// </summary>
    public int NumeroOspiti { get; set; }
    public string NoteGovernante { get; set; }
    public string? NoteRistorante { get; set; }
    public DateTime? DataNoteRistorante { get; set; }
    public DateTime? DataInizio { get; set; }
    public DateTime? DataFine { get; set; }
    public int? IdProvenienza { get; set; }
    public int? IdPreparazioneCamera { get; set; }
    public bool? swNuovoArrivo { get; set; }
    public decimal? QuantitaRisorsa { get; set; }
    public int? NumeroAdulti { get; set; }
    public int? NumeroBambini { get; set; }
    public decimal? PrezzoAdulti { get; set; }
    public decimal? PrezzoBambini { get; set; }
    public int? NumeroInfanti { get; set; }
    public int? NumeroRagazzi { get; set; }
    /// <summary>
    /// Start and end times are nullable TimeSpans kept apart from DataInizio and DataFine, so
    /// either part can be set without the other.
    /// </summary>
    public TimeSpan? OraInizio { get; set; }
    public TimeSpan? OraFine { get; set; }
    public int? IdPuntiAddebito { get; set; }
    public string? Pasto { get; set; }
    public DateTime? DataNoteGovernante { get; set; }
}
