/*
 * Holds a string key, an integer code, an optional description and two nullable decimals.
 */
namespace Venditabanco.Model;

public class StampaIncassi
{
    public string Id { get; set; } = null!;

    public int CodiceIncasso { get; set; }

    public string? DescrizioneIncasso { get; set; }

    public decimal? Incasso { get; set; }

    public decimal? Incasso99 { get; set; }
}
