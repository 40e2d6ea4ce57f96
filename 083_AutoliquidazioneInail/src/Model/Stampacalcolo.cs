/*
 * Flat row of calculation results for one Pat and Voce: pay split into total, exempt and subject
 * parts, a rate, the gross premium, and a pay and discount pair for each reduction type.
 */
namespace AutoliquidazioneInail.Model;

public class Stampacalcolo
{
    public string Pat { get; set; }
    public string Voce { get; set; }
    public string Tipo { get; set; }
    /// <summary>
    /// Every numeric member is nullable, so an empty cell stays null rather than 0, and sums with a
    /// null operand give null.
    /// </summary>
    public int? RetribuzioniComplessive { get; set; }
    public int? RetribuzioniEsenti { get; set; }
    public int? RetribuzioniSoggette { get; set; }
    public decimal? Tasso { get; set; }
    public decimal? PremioLordo { get; set; }
    public decimal? PercentualeSconto { get; set; }
    public decimal? Sconto { get; set; }
    public int? RetribuzioniAutotrasporto { get; set; }
    public decimal? ScontoAutotrasporto { get; set; }
    public int? RetribuzioniPesca { get; set; }
    public decimal? ScontoPesca { get; set; }
    public int? RetribuzioniDisabili100 { get; set; }
    public decimal? ScontoDisabili100 { get; set; }
    public int? RetribuzioniEdili { get; set; }
    public decimal? ScontoEdili { get; set; }
    public int? RetribuzioniMaternita { get; set; }
    public decimal? ScontoMaternita { get; set; }
    /// <summary>
    /// ScontoArtigiani and ScontoRiduzioneL1472013 have no matching pay field, unlike the discounts
    /// above them.
    /// </summary>
    public decimal? ScontoArtigiani { get; set; }
    public decimal? ScontoRiduzioneL1472013 {  get; set; }
    public decimal? PremioSilicosi { get; set; }
    public decimal? AddizionaleFondoAmianto { get; set; }
    public decimal? Totale { get; set; }
    public decimal? Addizionale { get; set; }
}
