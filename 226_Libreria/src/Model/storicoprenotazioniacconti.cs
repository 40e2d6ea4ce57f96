/*
 * Deposit amount recorded against a booking history row and a cash entry. It can optionally be
 * narrowed to a component, a detail row or an event.
 */
namespace Libreria.Model;

public class storicoprenotazioniacconti
{
    public int Id { get; set; }
    public int IdStoricoPrenotazioni { get; set; }
    public int IdCassa { get; set; }
    public int? IdPrenotazioniComponenti { get; set; }
    public int? IdPrenotazioniDettaglio { get; set; }
    public int? IdEvento { get; set; }
    public bool? swAccontoAgenzia { get; set; }
    public decimal Importo { get; set; }
}
