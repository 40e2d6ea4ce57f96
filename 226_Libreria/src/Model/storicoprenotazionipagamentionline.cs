/*
 * Online payment transaction on a booking, holding the transaction amount and the booking amount
 * as separate decimals.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazionipagamentionline
{
    public int Id { get; set; }
    public int IdPrenotazione { get; set; }
    /// <summary>
    /// The null! initializer only silences nullable warnings. The value is still null until it is
    /// set.
    /// </summary>
    public string CodiceTransazione { get; set; } = null!;
    public string Tipo { get; set; } = null!;
    public decimal ImportoTransazione { get; set; }
    public decimal ImportoPrenotazione { get; set; }
    public decimal? ImportoNoShow { get; set; }
    public DateTime? Data { get; set; }
    public string? Nonce { get; set; }
}
