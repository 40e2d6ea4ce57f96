/*
 * Holds one resource row, mostly as plain auto-properties that assign without notifying. Only
 * IdAnnotazioni has a backing field and calls OnPropertyChanged. A bound view is therefore told
 * when that link changes, but not when Codice, Descrizione or the other values change.
 */
using Libreria;
using LibreriaHotel.Model.Main;
using System.Resources;

namespace HouseKeeping.Model {
  public class Risorse : ZENRELORModel {
    private int? idannotazioni;
    public int Id { get; set; }
    public int IdStrutturaRicettiva { get; set; }
    public int IdTipologieRisorse { get; set; }
    public string Codice { get; set; }
    public string Descrizione { get; set; }
    public byte? Raggruppamento { get; set; }
    public short? Ordine { get; set; }
    public short? QuantitaMassima { get; set; }
    public bool? swEsterna { get; set; }
    public byte? GiorniFornitura { get; set; }
    public bool? swObsoleto { get; set; }
    
    public int? IdAnnotazioni {
      get { return idannotazioni; }
      set {
        idannotazioni = value;
        OnPropertyChanged("IdAnnotazioni");
      }
    }
  }
}
