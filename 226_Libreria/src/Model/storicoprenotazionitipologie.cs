/*
 * Required quantity of one resource type under a history detail row. It also holds an optional
 * guest count, a preparation kind and a housekeeping note with its date.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazionitipologie
{
    public int Id { get; set; }
    public int IdPrenotazioniStoricoDettaglio { get; set; }
    public int IdTipologieRisorse { get; set; }
    public int Quantita { get; set; }
    public int? NumeroOspiti { get; set; }
    public int? IdPreparazioneCamera { get; set; }
    public string? NoteGovernante { get; set; }
    public DateTime? DataNoteGovernante { get; set; }
}
