/*
 * Holds one maintenance row as auto-properties that do not notify on change. DataIntervento,
 * DataFine and GiorniFrequenza are nullable, while Data and DataInizio always hold a value and
 * default to DateTime.MinValue when never set.
 */
using Libreria;
using LibreriaHotel.Model.Main;
using System;

namespace HouseKeeping.Model {
  public class Housekeepingmanutenzionistampa : ZENRELORModel {
    public int Id { get; set; }
    public DateTime Data { get; set; }
    public string CodiceRisorsa { get; set; }
    public string Descrizione { get; set; }
    public string Stato { get; set; }
    public string Mittente { get; set; }
    public string Destinatario { get; set; }
    public int Ordine { get; set; }
    public DateTime? DataIntervento { get; set; }
    public string TecnicoIntervento { get; set; }
    public string DescrizioneIntervento { get; set; }
    public DateTime DataInizio { get; set; }
    public DateTime? DataFine { get; set; }
    public int? GiorniFrequenza { get; set; }
  }
}
