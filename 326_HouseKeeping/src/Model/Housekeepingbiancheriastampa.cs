/*
 * Declares two flat record shapes with plain auto-properties. Housekeepingbiancheriastampa derives
 * from ZENRELORModel, but its properties never call OnPropertyChanged, so later assignments raise
 * no change notice. Prenotazioni derives from nothing.
 */
using Libreria;
using LibreriaHotel.Model.Main;
using System;

namespace HouseKeeping.Model {
  public class Housekeepingbiancheriastampa:ZENRELORModel {
    public DateTime Data { get; set; }
    public int? IdCameriera { get; set; }
    public string DescrizioneCameriera { get; set; }
    public int IdRisorsa { get; set; }
    public string CodiceRisorsa { get; set; }
    /// <summary>
    /// The twenty nullable quantity slots are numbered 01 to 20 by position. This class does not
    /// fix which item each slot holds, and a null slot is distinct from a quantity of 0.
    /// </summary>
    public int? QuantitaBiancheria01 { get; set; }
    public int? QuantitaBiancheria02 { get; set; }
    public int? QuantitaBiancheria03 { get; set; }
    public int? QuantitaBiancheria04 { get; set; }
    public int? QuantitaBiancheria05 { get; set; }
    public int? QuantitaBiancheria06 { get; set; }
    public int? QuantitaBiancheria07 { get; set; }
    public int? QuantitaBiancheria08 { get; set; }
    public int? QuantitaBiancheria09 { get; set; }
    public int? QuantitaBiancheria10 { get; set; }
    public int? QuantitaBiancheria11 { get; set; }
    public int? QuantitaBiancheria12 { get; set; }
    public int? QuantitaBiancheria13 { get; set; }
    public int? QuantitaBiancheria14 { get; set; }
    public int? QuantitaBiancheria15 { get; set; }
    public int? QuantitaBiancheria16 { get; set; }
    public int? QuantitaBiancheria17 { get; set; }
    public int? QuantitaBiancheria18 { get; set; }
    public int? QuantitaBiancheria19 { get; set; }
    public int? QuantitaBiancheria20 { get; set; }
  }

  public class Prenotazioni {
    public int Progressivo { get; set; }
    public string Descrizione { get; set; }
    public DateTime DataInizio { get; set; }
    public DateTime DataFine { get; set; }
    public string Nota { get; set; }
  }
}
