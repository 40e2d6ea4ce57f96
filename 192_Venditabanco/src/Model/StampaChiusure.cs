/*
 * Holds one record as settable properties with no logic. It stores a date, a required time string,
 * nullable decimal totals, and for each suffix from Cent1 to Euro500 a nullable int paired with a
 * nullable decimal Valore field.
 */
using System;

namespace Venditabanco.Model;

public class StampaChiusure
{
    public int Id { get; set; }

    public string? Username { get; set; }

    /// <summary>
    /// Not nullable, so an unset record carries DateTime.MinValue rather than null.
    /// </summary>
    public DateTime DataChiusura { get; set; }

    /// <summary>
    /// The null! initializer only silences the compiler, so this stays null until assigned.
    /// </summary>
    public string OraChiusura { get; set; } = null!;

    public decimal? Apertura { get; set; }

    public decimal? TotaleIncassi { get; set; }

    public decimal? TotaleIncassi99 { get; set; }

    public decimal? Prelievi { get; set; }

    public decimal? Versamenti { get; set; }

    /// <summary>
    /// Nothing here computes a Valore field from its int partner, so callers set both.
    /// </summary>
    public int? Cent1 { get; set; }

    public int? Cent2 { get; set; }

    public int? Cent5 { get; set; }

    public int? Cent10 { get; set; }

    public int? Cent20 { get; set; }

    public int? Cent50 { get; set; }

    public int? Euro1 { get; set; }

    public int? Euro2 { get; set; }

    public int? Euro5 { get; set; }

    public int? Euro10 { get; set; }

    public int? Euro20 { get; set; }

    public int? Euro50 { get; set; }

    public int? Euro100 { get; set; }

    public int? Euro200 { get; set; }

    public int? Euro500 { get; set; }

    /// <summary>
    /// These four are stored as given; no property derives one from the others.
    /// </summary>
    public decimal? SaldoCassa { get; set; }

    public decimal? FondoCassa { get; set; }

    public decimal? TotaleDistinta { get; set; }

    public decimal? Differenza { get; set; }

    public decimal? ValoreCent1 { get; set; }

    public decimal? ValoreCent2 { get; set; }

    public decimal? ValoreCent5 { get; set; }

    public decimal? ValoreCent10 { get; set; }

    public decimal? ValoreCent20 { get; set; }

    public decimal? ValoreCent50 { get; set; }

    public decimal? ValoreEuro1 { get; set; }

    public decimal? ValoreEuro2 { get; set; }

    public decimal? ValoreEuro5 { get; set; }

    public decimal? ValoreEuro10 { get; set; }

    public decimal? ValoreEuro20 { get; set; }

    public decimal? ValoreEuro50 { get; set; }

    public decimal? ValoreEuro100 { get; set; }

    public decimal? ValoreEuro200 { get; set; }

    public decimal? ValoreEuro500 { get; set; }
}
