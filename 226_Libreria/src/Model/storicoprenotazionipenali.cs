/*
 * Penalty amount on a booking, optionally tied to a cash entry.
 */
namespace Libreria.Model;

public class storicoprenotazionipenali
{
    public int Id { get; set; }
    public int IdPrenotazioni { get; set; }
    public decimal Valore { get; set; }
    public int? IdCassa { get; set; }
}
