/*
 * Assigns one department to a history account row through IdStoricoPrenotazioniConti.
 */
using System.ComponentModel.DataAnnotations;

namespace Libreria.Model;

public class storicoprenotazionicontireparti
{
    public int Id { get; set; }
    public int IdStoricoPrenotazioniConti { get; set; }
    public int IdReparto { get; set; }
}
