using System;

namespace Libreria.Model;

/// <summary>
/// Contract catalogue keyed by a string code, with an optional validity from MeseIniziale to
/// MeseFinale.
/// </summary>
public class contratticnel
{
    public string Codice { get; set; }

    public string Descrizione { get; set; }

    public string Area { get; set; }

    public string Contraenti { get; set; }

    public Nullable<int> MeseIniziale { get; set; }

    public Nullable<int> MeseFinale { get; set; }

    public string UltimaVersione { get; set; }

    public string Note { get; set; }
}
