/*
 * Holds one linen item: identifier, short code, description, a nullable quantity and two nullable
 * switch flags, all exposed as notifying properties. Because swPersona and swCambio are bool?,
 * each has three states (true, false or null), and code that reads them must treat null separately
 * from false.
 */
using Libreria;
using LibreriaHotel.Model.Main;

namespace HouseKeeping.Model {
  public class Biancheria : ZENRELORModel {
    private int id;
    private string sigla;
    private string descrizione;
    private bool? swpersona;
    private bool? swcambio;
    private int? quantita;

    public int Id {
      get { return id; }
      set {
        id = value;
        OnPropertyChanged("Id");
      }
    }
    public string Sigla {
      get { return sigla; }
      set {
        sigla = value;
        OnPropertyChanged("Sigla");
      }
    }
    public string Descrizione {
      get { return descrizione; }
      set {
        descrizione = value;
        OnPropertyChanged("Descrizione");
      }
    }
    public bool? swPersona {
      get { return swpersona; }
      set {
        swpersona = value;
        OnPropertyChanged("swPersona");
      }
    }
    public bool? swCambio {
      get { return swcambio; }
      set {
        swcambio = value;
        OnPropertyChanged("swCambio");
      }
    }
    public int? Quantita {
      get { return quantita; }
      set {
        quantita = value;
        OnPropertyChanged("Quantita");
      }
    }
  }
}
