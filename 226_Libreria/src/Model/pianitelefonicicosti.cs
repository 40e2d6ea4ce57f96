/*
 * Cost rule within a phone plan, holding an answer cost, minimum and first-band durations, and
 * duration and cost rounding, each paired with a rounding-type string. The prefixes linked to it
 * sit in pianitelefoniciprefissi, and its time-band prices in pianitelefonicicostiorari.
 */
namespace Libreria.Model;

public class pianitelefonicicosti
{
    /// <summary>
    /// Both lists start empty, so a new rule has no null collections.
    /// </summary>
    public pianitelefonicicosti()
    {
        pianitelefoniciprefissi = new List<pianitelefoniciprefissi>();
        pianitelefonicicostiorari = new List<pianitelefonicicostiorari>();
    }

    public int Id { get; set; }

    public int IdPianiTelefonici { get; set; }

    public string Descrizione { get; set; }

    public decimal? CostoRisposta { get; set; }

    public int? DurataMinima { get; set; }

    public int? DurataRisposta { get; set; }

    public int? ArrotondamentoDurata { get; set; }

    public string TipoArrotondamentoDurata { get; set; }

    public decimal? ArrotondamentoCosto { get; set; }

    public string TipoArrotondamentoCosto { get; set; }

    public decimal? CostoMinimo { get; set; }

    public int? DurataPrimaFascia { get; set; }

    public virtual pianitelefonici pianitelefonici { get; set; }

    public virtual List<pianitelefoniciprefissi> pianitelefoniciprefissi { get; set; }

    public virtual List<pianitelefonicicostiorari> pianitelefonicicostiorari { get; set; }
}
