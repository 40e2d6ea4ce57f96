/*
 * Link row pairing one history component with one history resource.
 */
namespace Libreria.Model;

public class storicoprenotazionicomponentirisorse
{
    public int Id { get; set; }
    public int IdStoricoPrenotazioniComponenti { get; set; }
    public int IdStoricoPrenotazioniRisorse { get; set; }
}
