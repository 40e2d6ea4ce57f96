using Libreria;
using System;

namespace BilancioCEE.Model;

/// <summary>
/// A company's business activity, with bridator 2007 and 2025 classification codes kept side by side.
/// </summary>
public class Aziendeattivita : ZENRELORModel
{
    public int Id { get; set; }
    /// <summary>
    /// Byte range limits a company to codes 0 to 255.
    /// </summary>
    public byte Codice { get; set; }
    public string Descrizione { get; set; }
    public DateTime? DataInizioAttivita { get; set; }
    public DateTime? DataFineAttivita { get; set; }
    public string Atecofin2007 { get; set; }
    public string DescrizioneAttivita2007 { get; set; }
    public string Atecofin2025 { get; set; }
    public string DescrizioneAttivita2025 { get; set; }
}
