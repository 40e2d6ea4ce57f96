/*
 * Holds one staff-to-sector assignment: sector and staff ids, a start and end date, seven day
 * flags and a display name, all as notifying properties. It also implements IDataErrorInfo, the
 * interface data bindings query for validation messages, and here every query answers with no
 * error. Setting DataInizio or DataFine does not check their order, so an end date before the
 * start date is accepted.
 */
using Libreria;
using LibreriaHotel.Model.Main;
using System;

namespace HouseKeeping.Model {
  public class Housekeepingsettoricameriere : ZENRELORModel, System.ComponentModel.IDataErrorInfo {
    private int id;
    private int idsettore;
    private DateTime datainizio;
    private DateTime datafine;
    private int idtecnico;
    private bool giornolu;
    private bool giornoma;
    private bool giornome;
    private bool giornogi;
    private bool giornove;
    private bool giornosa;
    private bool giornodo;
    private string cameriera;

    public int Id {
      get { return id; }
      set {
        id = value;
        OnPropertyChanged("Id");
      }
    }
    public int IdSettore {
      get { return idsettore; }
      set {
        idsettore = value;
        OnPropertyChanged("IdSettore");
      }
    }
    public DateTime DataInizio {
      get { return datainizio; }
      set {
        datainizio = value;
        OnPropertyChanged("DataInizio");
      }
    }
    public DateTime DataFine {
      get { return datafine; }
      set {
        datafine = value;
        OnPropertyChanged("DataFine");
      }
    }
    public int IdTecnico {
      get { return idtecnico; }
      set {
        idtecnico = value;
        OnPropertyChanged("IdTecnico");
      }
    }
    /// <summary>
    /// GiornoLU through GiornoDO are seven independent flags. Any subset may be true, including
    /// none, and nothing here requires at least one.
    /// </summary>
    public bool GiornoLU {
      get { return giornolu; }
      set {
        giornolu = value;
        OnPropertyChanged("GiornoLU");
      }
    }
    public bool GiornoMA {
      get { return giornoma; }
      set {
        giornoma = value;
        OnPropertyChanged("GiornoMA");
      }
    }
    public bool GiornoME {
      get { return giornome; }
      set {
        giornome = value;
        OnPropertyChanged("GiornoME");
      }
    }
    public bool GiornoGI {
      get { return giornogi; }
      set {
        giornogi = value;
        OnPropertyChanged("GiornoGI");
      }
    }
    public bool GiornoVE {
      get { return giornove; }
      set {
        giornove = value;
        OnPropertyChanged("GiornoVE");
      }
    }
    public bool GiornoSA {
      get { return giornosa; }
      set {
        giornosa = value;
        OnPropertyChanged("GiornoSA");
      }
    }
    public bool GiornoDO {
      get { return giornodo; }
      set {
        giornodo = value;
        OnPropertyChanged("GiornoDO");
      }
    }
    public string Error => null;
    /// <summary>
    /// Returns null for every column name, meaning no error. Each lookup also sets the inherited
    /// IsValid to true, so any binding that queries a column marks the object valid.
    /// </summary>
    public string this[string columnName] {
      get {
        IsValid = true;
        string e = null;
        return e;
      }
    }

    public string Cameriera {
      get { return cameriera; }
      set {
        cameriera = value;
        OnPropertyChanged("Cameriera");
      }
    }
  }

  /// <summary>
  /// Canali is a plain record with auto-properties and no base class, so changes to SelezioneStampa
  /// are not notified.
  /// </summary>
  public class Canali {
    public int Id { get; set; }
    public string Descrizione { get; set; }
    public bool SelezioneStampa { get; set; }
  }
}
