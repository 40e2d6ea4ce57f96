/*
 * Links an app user id to a booking id.
 */
namespace Libreria.Model;

public class storicoprenotazioniutenti
{
    public int Id { get; set; }
    public int IdUtenteApp { get; set; }
    public int IdPrenotazione { get; set; }
}
