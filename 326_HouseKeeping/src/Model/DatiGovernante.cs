/*
 * Holds one row of per-staff daily counts: a date with a separate display string, a staff id and
 * name, and seven integer totals. Every setter stores its field and then notifies under the
 * property's name. DataVisualizzata is an independent string, so setting Data does not refresh it.
 * Code that changes the date must also set the display text, or the two will disagree.
 */
using Libreria;
using LibreriaHotel.Model.Main;
using System;

namespace HouseKeeping.Model {
  public class DatiGovernante : ZENRELORModel {
    private DateTime data;
    private string datavisualizzata;
    private int idcameriera;
    private string nomecameriera;
    /// <summary>
    /// The totals are plain int, not nullable, so a count that was never set reads 0 and cannot be
    /// told apart from a real zero.
    /// </summary>
    private int totalefermata;
    private int totalepartenza;
    private int totalearrivo;
    private int totaletrasfa;
    private int totaletrasfda;
    private int totalelibera;
    private int totalecambiolenzuola;

    public DateTime Data {
      get { return data; }
      set {
        data = value;
        OnPropertyChanged("Data");
      }
    }
    public string DataVisualizzata {
      get { return datavisualizzata; }
      set {
        datavisualizzata = value;
        OnPropertyChanged("DataVisualizzata");
      }
    }
    public int IdCameriera {
      get { return idcameriera; }
      set {
        idcameriera = value;
        OnPropertyChanged("IdCameriera");
      }
    }
    public string NomeCameriera {
      get { return nomecameriera; }
      set {
        nomecameriera = value;
        OnPropertyChanged("NomeCameriera");
      }
    }
    public int TotaleFermata {
      get { return totalefermata; }
      set {
        totalefermata = value;
        OnPropertyChanged("TotaleFermata");
      }
    }
    public int TotalePartenza {
      get { return totalepartenza; }
      set {
        totalepartenza = value;
        OnPropertyChanged("TotalePartenza");
      }
    }
    public int TotaleArrivo {
      get { return totalearrivo; }
      set {
        totalearrivo = value;
        OnPropertyChanged("TotaleArrivo");
      }
    }
    /// <summary>
    /// TotaleTrasfA and TotaleTrasfDa are separate counters; each is assigned on bridator own and
    /// neither is derived from the other.
    /// </summary>
    public int TotaleTrasfA {
      get { return totaletrasfa; }
      set {
        totaletrasfa = value;
        OnPropertyChanged("TotaleTrasfA");
      }
    }
    public int TotaleTrasfDa {
      get { return totaletrasfda; }
      set {
        totaletrasfda = value;
        OnPropertyChanged("TotaleTrasfDa");
      }
    }
    public int TotaleLibera {
      get { return totalelibera; }
      set {
        totalelibera = value;
        OnPropertyChanged("TotaleLibera");
      }
    }
    /// <summary>
    /// TotaleCambioLenzuola is a separate counter like the others. Nothing in this class sums the
    /// seven totals or checks them against each other.
    /// </summary>
    public int TotaleCambioLenzuola {
      get { return totalecambiolenzuola; }
      set {
        totalecambiolenzuola = value;
        OnPropertyChanged("TotaleCambioLenzuola");
      }
    }
  }
}
