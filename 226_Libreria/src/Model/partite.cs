/*
 * Ledger entry for a customer or supplier within a company activity, with a document date, number,
 * amount and payment type. It has optional links to a cash record, a stock movement, a journal
 * entry, a fee statement or a condominium movement. Its due dates are held in partitescadenze, and
 * agent commission lines in provvigionifatturaagente.
 */
using Libreria.Model;

namespace Libreria.Model;

public class partite
{
    /// <summary>
    /// Both lists start empty, so due dates and agent commission lines can be appended to a new
    /// entry directly.
    /// </summary>
    public partite()
    {
        partitescadenze = new List<partitescadenze>();
        provvigionifatturaagente = new List<provvigionifatturaagente>();
    }

    public int Id { get; set; }

    public int IdAziendaAttivita { get; set; }

    public int IdClifor { get; set; }

    public string Tipo { get; set; }

    public DateTime DataDocumento { get; set; }

    public string NumeroDocumento { get; set; }

    public string Descrizione { get; set; }

    public decimal Importo { get; set; }

    public int? IdCassa { get; set; }

    public int? IdMovimentimagazzino { get; set; }

    public int? IdPrimaNota { get; set; }

    public decimal? ScontoCassa { get; set; }

    public string TipoPagamento { get; set; }

    public DateTime? DataDecorrenzaScadenze { get; set; }

    public int? IdParcella { get; set; }

    public int? IdCondominimovimenti { get; set; }

    public virtual aziendeattivita aziendeattivita { get; set; }

    public virtual clifor clifor { get; set; }

    public virtual cassa cassa { get; set; }

    public virtual movimentimagazzino movimentimagazzino { get; set; }

    public virtual primanota primanota { get; set; }

    public virtual parcella parcella { get; set; }

    public virtual condominimovimenti condominimovimenti { get; set; }

    public virtual List<partitescadenze> partitescadenze { get; set; }

    public virtual List<provvigionifatturaagente> provvigionifatturaagente { get; set; }
}
