namespace Libreria.Model;

/// <summary>
/// Tax line of a stock movement; IdMovimentiMagazzino ties it to bridator movement and CodiceIva to bridator
/// tax code.
/// </summary>
public class movimentimagazzinoiva
{
    public int Id { get; set; }

    public int IdMovimentiMagazzino { get; set; }

    public string CodiceIva { get; set; }

    public string TipoRigoIva { get; set; }

    public decimal Imponibile { get; set; }

    public decimal Imposta { get; set; }

    public decimal SoloImposta { get; set; }

    /// <summary>
    /// Nullable, so a line with no accessory charges can hold null rather than zero.
    /// </summary>
    public decimal? SpeseAccessorie { get; set; }

    public virtual movimentimagazzino movimentimagazzino { get; set; }

    public virtual codiciiva codiciiva { get; set; }
}
