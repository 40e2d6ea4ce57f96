/*
 * One numbered account within a detail row keyed by IdPrenotazioneDettaglio. Its department rows
 * are held in a list created empty.
 */
namespace Libreria.Model;

public class storicoprenotazioniconti
{
    public int Id { get; set; }
    public int IdPrenotazioneDettaglio { get; set; }
    /// <summary>
    /// Conto is a byte, so account numbers run from 0 to 255.
    /// </summary>
    public byte Conto { get; set; }
    public string? Addebito { get; set; }
    public string? TipoDocumento { get; set; }
    public virtual List<storicoprenotazionicontireparti> storicoprenotazionicontireparti { get; set; } = new List<storicoprenotazionicontireparti>();
}
