/*
 * Activity on a booking history row, optionally tied to a resource row or a component row. The
 * date and the time of day are kept in separate fields.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazioniattivita
{
    public int Id { get; set; }
    public int IdStoricoPrenotazioni { get; set; }
    public int? IdStoricoPrenotazioniRisorse { get; set; }
    public int? IdStoricoPrenotazioniComponenti { get; set; }
    public DateTime Data { get; set; }
    public TimeSpan Ora { get; set; }
    public string? Descrizione { get; set; }
}
