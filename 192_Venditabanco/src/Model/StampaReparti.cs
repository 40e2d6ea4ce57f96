/*
 * Holds a required string Id plus nullable CodiceIVA, AliquotaIVA and Importo.
 */
namespace Venditabanco.Model;

public class StampaReparti
{
    public string Id { get; set; } = null!;

    public string? CodiceIVA { get; set; }

    public decimal? AliquotaIVA { get; set; }

    public decimal? Importo { get; set; }
}
