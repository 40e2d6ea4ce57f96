using System;
using Libreria;

namespace GestioneInterventi.Model;

/// <summary>
/// A product licensed to a customer, with bridator expiry and endpoint.
/// </summary>
public class Prodottiinterno : ZENRELORModel
{
    public string CodiceArticolo { get; set; }
    public string DescrizioneArticolo { get; set; }
    public DateTime? DataScadenza { get; set; }
    public string Endpoint { get; set; }
}
