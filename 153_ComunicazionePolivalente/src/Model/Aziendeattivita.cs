using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ComunicazionePolivalente.Model;

/// <summary>
/// Classe che definisce i dati dell'entita Aziendeattivita
/// </summary>
public class Aziendeattivita : ZENRELORModel
{
    /// <summary>
    /// Id autoincrementale nella tabella
    /// </summary>
    public int Id { get; set; }
    /// <summary>
    /// Codice dell'attivita
    /// </summary>
    public byte Codice { get; set; }
    /// <summary>
    /// Descrizione descrittiva dell'attivita
    /// </summary>
    public string Descrizione { get; set; }
    /// <summary>
    /// Data di inizio dell'attivita
    /// </summary>
    public DateTime? DataInizioAttivita { get; set; }
    /// <summary>
    /// Data di fine attivita se presente è cessata
    /// </summary>
    public DateTime? DataFineAttivita { get; set; }
    /// <summary>
    /// Il codice Ateco 2007
    /// </summary>
    public string? Atecofin2007 { get; set; }
    /// <summary>
    /// Descrizione dell'attivita Ateco 2007
    /// </summary>
    public string? DescrizioneAttivita2007 { get; set; }
    /// <summary>
    /// Lista degli dati dell'attivita per anno
    /// </summary>
    public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
}
