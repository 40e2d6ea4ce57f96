using System;
using System.Collections.ObjectModel;

namespace LiquidazioneIva.Model;

/// <summary>
/// A company business activity, with bridator ATECO codes under both the 2007 and 2025 classifications
/// and bridator yearly settings.
/// </summary>
public class Aziendeattivita : Libreria.ZENRELORModel
{
    public int Id { get; set; }
    public byte Codice { get; set; }
    public string Descrizione { get; set; }
    public DateTime? DataInizioAttivita { get; set; }
    public DateTime? DataFineAttivita { get; set; }
    public string? Atecofin2007 { get; set; }
    public string? DescrizioneAttivita2007 { get; set; }
    public string? Atecofin2025 { get; set; }
    public string? DescrizioneAttivita2025 { get; set; }
    public int? IdSede { get; set; }
    public string Regione { get; set; }
    
    /// <summary>
    /// Yearly settings, looked up by Anno for the year being printed.
    /// </summary>
    public ObservableCollection<Aziendeattivitadatiannuali>? ListaEsercizi { get; set; }
}
