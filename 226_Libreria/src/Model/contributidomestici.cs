/*
 * Rate table keyed by an int Anno. It holds three numbered ValoreOrario values and matching
 * QuotaAzienda, QuotaCuaf and QuotaDipendente values numbered 1 to 3, plus a separate set of the
 * three quotas with the suffix 24. All of these are required decimals that default to 0.
 */
using System;

namespace Libreria.Model;

public class contributidomestici
{
    public int Anno { get; set; }

    public decimal ValoreOrario1 { get; set; }

    public decimal ValoreOrario2 { get; set; }

    public decimal ValoreOrario3 { get; set; }

    public decimal QuotaAzienda1 { get; set; }

    public decimal QuotaAzienda2 { get; set; }

    public decimal QuotaAzienda3 { get; set; }

    public decimal QuotaCuaf1 { get; set; }

    public decimal QuotaCuaf2 { get; set; }

    public decimal QuotaCuaf3 { get; set; }

    public decimal QuotaDipendente1 { get; set; }

    public decimal QuotaDipendente2 { get; set; }

    public decimal QuotaDipendente3 { get; set; }

    public decimal QuotaAzienda24 { get; set; }

    public decimal QuotaCuaf24 { get; set; }

    public decimal QuotaDipendente24 { get; set; }

    /// <summary>
    /// QuotaTD1 to QuotaTD4 are the only nullable values, so for them null marks an unset rate as
    /// distinct from 0.
    /// </summary>
    public Nullable<decimal> QuotaTD1 { get; set; }

    public Nullable<decimal> QuotaTD2 { get; set; }

    public Nullable<decimal> QuotaTD3 { get; set; }

    public Nullable<decimal> QuotaTD4 { get; set; }
}
