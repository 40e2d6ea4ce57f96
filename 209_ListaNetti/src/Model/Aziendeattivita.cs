/*
 * Activity entry with a selection flag and optional start and end dates, as plain auto-properties
 * on ZENRELORModel.
 */
namespace ListaNetti.Model;
using System;
using System.ComponentModel.DataAnnotations.Schema;
using Libreria;

public class Aziendeattivita:ZENRELORModel
{    
    public int Id { get; set; }
    /// <summary>
    /// A byte, so codes range from 0 to 255.
    /// </summary>
    public byte Codice { get; set; }
    public string Descrizione { get; set; }
    public bool Selezionato { get; set; }
    public DateTime? DataInizio { get; set; }    
    public DateTime? DataFine { get; set; }    
}
