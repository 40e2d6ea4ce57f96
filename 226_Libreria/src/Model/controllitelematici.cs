/*
 * Row keyed by a string Codice, holding Descrizione, Cartella, UrlControllo, ClasseControllo,
 * ClasseDiagnostico and Estenzione, plus an optional swAnnuale flag.
 */
using System;

namespace Libreria.Model;

public class controllitelematici
{
    public string Codice { get; set; }

    public string Descrizione { get; set; }

    public string Cartella { get; set; }

    public string UrlControllo { get; set; }

    public string ClasseControllo { get; set; }

    public string ClasseDiagnostico { get; set; }

    public string Estenzione { get; set; }

    public Nullable<bool> swAnnuale { get; set; }
}
