/*
 * Each due date belongs to one partite entry and carries its own date and amount. swInsoluta can
 * mark it unpaid, with optional ids for a replacement due date and a journal entry in that case.
 * It also has an optional link to an effetti row and a list of apparticoli movements.
 */
using Libreria.Model;

namespace Libreria.Model;

/// <summary>
/// Due date of a ledger entry, with bridator payments in partiteincassi.
/// </summary>
public class partitescadenze
{
    public partitescadenze()
    {
        partiteincassi = new List<partiteincassi>();
        movimentiapparticoli = new List<movimentiapparticoli>();
    }

    public int Id { get; set; }

    public int IdPartite { get; set; }

    public DateTime Data { get; set; }

    public string Descrizione { get; set; }

    public decimal Importo { get; set; }

    public int? IdEffetto { get; set; }

    public bool? swInsoluta { get; set; }

    public int? IdNuovaScadenzaInsoluto { get; set; }

    public int? IdPrimaNotaInsoluto { get; set; }

    public int? IdAltroDB { get; set; }

    public virtual partite partite { get; set; }

    public virtual effetti effetti { get; set; }

    public virtual primanota primanota { get; set; }

    public virtual List<partiteincassi> partiteincassi { get; set; }

    public virtual List<movimentiapparticoli> movimentiapparticoli { get; set; }
}
