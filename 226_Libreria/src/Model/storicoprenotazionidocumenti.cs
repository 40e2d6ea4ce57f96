/*
 * Document string attached to one history component row.
 */
namespace Libreria.Model;

public class storicoprenotazionidocumenti
{
    public int Id { get; set; }
    public int IdStoricoPrenotazioniComponenti { get; set; }
    public string? Documento { get; set; }
}
