/*
 * Pairs an upper bound FinoA with its rate Tasso, both non-nullable decimals.
 */
namespace AutoliquidazioneInail.Model;

public class Silicosi
{
    public decimal FinoA { get; set; }
    public decimal Tasso { get; set; }
}
