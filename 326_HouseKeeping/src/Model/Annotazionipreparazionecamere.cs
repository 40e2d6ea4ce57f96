/*
 * Holds one line attached to an annotation: its own Id, an IdHousekeppingtabelle integer key, a
 * description, and nullable quantity and exception values. Each setter assigns its field and then
 * calls the inherited OnPropertyChanged with a name string equal to the property name, so renaming
 * a property means changing its string as well.
 */
using Libreria;
using LibreriaHotel.Model.Main;

namespace HouseKeeping.Model {
  public class Annotazionipreparazionecamere : ZENRELORModel {
    private int id;
    private int idhousekeppingtabelle;
    private string descrizione;
    private int? quantita;
    private string tipoeccezione;
    private int? eccezione;

    public int Id {
      get { return id; }
      set {
        id = value;
        OnPropertyChanged("Id");
      }
    }
    public int IdHousekeppingtabelle {
      get { return idhousekeppingtabelle; }
      set {
        idhousekeppingtabelle = value;
        OnPropertyChanged("IdHousekeppingtabelle");
      }
    }
    public string Descrizione {
      get { return descrizione; }
      set {
        descrizione = value;
        OnPropertyChanged("Descrizione");
      }
    }
    /// <summary>
    /// Because the quantity is nullable, null stands apart from zero, and readers must handle the
    /// absent case.
    /// </summary>
    public int? Quantita {
      get { return quantita; }
      set {
        quantita = value;
        OnPropertyChanged("Quantita");
      }
    }
    public string TipoEccezione {
      get { return tipoeccezione; }
      set {
        tipoeccezione = value;
        OnPropertyChanged("TipoEccezione");
      }
    }
    public int? Eccezione {
      get { return eccezione; }
      set {
        eccezione = value;
        OnPropertyChanged("Eccezione");
      }
    }
  }
}
