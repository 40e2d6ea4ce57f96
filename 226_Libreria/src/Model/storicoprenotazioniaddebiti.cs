/*
 * Charge attached to a history detail row through IdStoricoPrenotazioniDettaglio. It names a
 * service and a department and has a required start date, with decimal quantity and value.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazioniaddebiti
{
    public int Id { get; set; }
    public int IdStoricoPrenotazioniDettaglio { get; set; }
    public int IdServizio { get; set; }
    public int IdReparto { get; set; }
    public DateTime DataInizio { get; set; }
    public DateTime? DataFine { get; set; }
    /// <summary>
    /// Periodicita is a nullable byte, so values run from 0 to 255 when set.
    /// </summary>
    public byte? Periodicita { get; set; }
    public string? TipoAddebito { get; set; }
    public decimal Quantita { get; set; }
    public decimal Valore { get; set; }
    public string? Addebito { get; set; }
    public int? IdClifor { get; set; }
    public bool? swOmaggio { get; set; }
}
