/*
 * One stay segment of a booking history row, running from DataArrivo to DataPartenza. It owns its
 * component and account rows as lists that the initializers create empty. Arrival, departure and
 * breakfast times are nullable TimeSpans kept apart from the dates.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazionidettaglio
{
    public int Id { get; set; }
    public int IdStoricoPrenotazione { get; set; }
    public virtual List<storicoprenotazionicomponenti> storicoprenotazionicomponenti { get; set; } = new List<storicoprenotazionicomponenti>();
    public virtual List<storicoprenotazioniconti> storicoprenotazioniconti { get; set; } = new List<storicoprenotazioniconti>();
    /// <summary>
    /// Both dates are required, and nothing here keeps DataPartenza after DataArrivo.
    /// </summary>
    public DateTime DataArrivo { get; set; }
    public DateTime DataPartenza { get; set; }
    public string? Descrizione { get; set; }
    public TimeSpan? OraArrivo { get; set; }
    public string? PastoArrivo { get; set; }

    public int? IdCtrHotelTipologie { get; set; }
    public TimeSpan? OraPartenza { get; set; }
    public int? IdVoloArrivo { get; set; }
    public int? IdVoloPartenza { get; set; }
    public bool? swLateCheckout { get; set; }
    public TimeSpan? OraColazione { get; set; }
}
