/*
 * Payment against one due date, with a date, a type, an amount and an optional allowance. It can
 * optionally be tied to a journal account line, a cash record or a condominium movement.
 */
using Libreria.Model;

namespace Libreria.Model;

public class partiteincassi
{
    public int Id { get; set; }

    /// <summary>
    /// IdScadenza is a required int, so every payment belongs to exactly one partitescadenze row.
    /// </summary>
    public int IdScadenza { get; set; }

    public DateTime Data { get; set; }

    public string Descrizione { get; set; }

    public string Tipo { get; set; }

    public decimal Importo { get; set; }

    public decimal? Abbuono { get; set; }

    public int? IdPrimaNotaConti { get; set; }

    public int? IdCassa { get; set; }

    public int? ProtocolloIvaIvaperCassa { get; set; }

    public int? IdCondominimovimenti { get; set; }

    public virtual partitescadenze partitescadenze { get; set; }

    public virtual primanotaconti primanotaconti { get; set; }

    public virtual cassa cassa { get; set; }

    public virtual condominimovimenti condominimovimenti { get; set; }
}
