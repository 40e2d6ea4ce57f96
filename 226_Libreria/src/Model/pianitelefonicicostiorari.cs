namespace Libreria.Model;

/// <summary>
/// Time band costs for one cost rule: up to four start times, each paired with bridator cost.
/// </summary>
public class pianitelefonicicostiorari
{
    public int Id { get; set; }

    public int IdPianiTelefoniciCosti { get; set; }

    public int TipoFascia { get; set; }

    public int TipoGiorno { get; set; }

    /// <summary>
    /// Each OraN pairs with CostoN; nulls mark unused slots.
    /// </summary>
    public TimeSpan? Ora1 { get; set; }

    public decimal? Costo1 { get; set; }

    public TimeSpan? Ora2 { get; set; }

    public decimal? Costo2 { get; set; }

    public TimeSpan? Ora3 { get; set; }

    public decimal? Costo3 { get; set; }

    public TimeSpan? Ora4 { get; set; }

    public decimal? Costo4 { get; set; }

    public virtual pianitelefonicicosti pianitelefonicicosti { get; set; }
}
