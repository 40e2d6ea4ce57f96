/*
 * Per-year figures for one condomini, selected by IdCondomino and Anno. Spese, BolletteEmesse,
 * Insoluto and BollettePagate are nullable decimals, so null is distinct from zero. Free-text
 * Annotazioni sits alongside them.
 */
using System;

namespace Libreria.Model;

public class condominidatiannuali
{
    public int Id { get; set; }

    public int IdCondomino { get; set; }

    public int Anno { get; set; }

    public Nullable<decimal> Spese { get; set; }

    public Nullable<decimal> BolletteEmesse { get; set; }

    public Nullable<decimal> Insoluto { get; set; }

    public Nullable<decimal> BollettePagate { get; set; }

    public string Annotazioni { get; set; }

    public virtual condomini condomini { get; set; }
}
