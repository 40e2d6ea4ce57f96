/*
 * Calculation row per Pat, Artigiano and Voce, starting from conventional pay; all amounts are
 * nullable, so missing values stay null rather than 0.
 */
namespace AutoliquidazioneInail.Model;

public class Stampacalcoloartigiani
{
    public string Pat { get; set; }
    public string Artigiano { get; set; }
    public string Voce { get; set; }
    public string Tipo { get; set; }
    public int? RetribuzioniConvenzionali { get; set; }
    public decimal? PremioLordo { get; set; }
    public decimal? ScontoArtigiani { get; set; }
    public decimal? ScontoAutotrasporto { get; set; }
    public decimal? ScontoRiduzioneL1472013 { get; set; }
    public decimal? Premio { get; set; }
    public decimal? Addizionale { get; set; }
}
