/*
 * Holds one lodging facility record as notifying properties: identifier, description, type and
 * category text, location, and company and activity identifiers. Each setter stores its field and
 * then calls the inherited OnPropertyChanged with a hand-written name string. If a property is
 * renamed, its string has to be changed to match the new name.
 */
using Libreria;
using LibreriaHotel.Model.Main;

namespace HouseKeeping.Model {
  public class Strutturericettive : ZENRELORModel {
    private int id;
    private string descrizione;
    private string tipoesercizio;
    private string categoria;
    /// <summary>
    /// IdAzienda is a nullable short and IdAttivita a nullable int. CodiceAzienda and
    /// CodiceAttivita are non-nullable ints that read 0 when never set. Each Id is stored
    /// independently of its matching Codice, and nothing here keeps the pairs related.
    /// </summary>
    private short? idazienda;
    private int? idattivita;
    private string comunesede;
    private int codiceazienda;
    private int codiceattivita;
    private string provinciasede;
    private string codiceinvioistat;

    public int Id {
      get { return id; }
      set {
        id = value;
        OnPropertyChanged("Id");
      }
    }
    public string Descrizione {
      get { return descrizione; }
      set {
        descrizione = value;
        OnPropertyChanged("Descrizione");
      }
    }
    public string TipoEsercizio {
      get { return tipoesercizio; }
      set {
        tipoesercizio = value;
        OnPropertyChanged("TipoEsercizio");
      }
    }
    public string Categoria {
      get { return categoria; }
      set {
        categoria = value;
        OnPropertyChanged("Categoria");
      }
    }
    public short? IdAzienda {
      get { return idazienda; }
      set {
        idazienda = value;
        OnPropertyChanged("IdAzienda");
      }
    }
    public int? IdAttivita {
      get { return idattivita; }
      set {
        idattivita = value;
        OnPropertyChanged("IdAttivita");
      }
    }
    public string ComuneSede {
      get { return comunesede; }
      set {
        comunesede = value;
        OnPropertyChanged("ComuneSede");
      }
    }
    public int CodiceAzienda {
      get { return codiceazienda; }
      set {
        codiceazienda = value;
        OnPropertyChanged("CodiceAzienda");
      }
    }
    public int CodiceAttivita {
      get { return codiceattivita; }
      set {
        codiceattivita = value;
        OnPropertyChanged("CodiceAttivita");
      }
    }
    public string ProvinciaSede {
      get { return provinciasede; }
      set {
        provinciasede = value;
        OnPropertyChanged("ProvinciaSede");
      }
    }
    /// <summary>
    /// CodiceInvioIstat is held as text, so any leading zeros in the code are kept.
    /// </summary>
    public string CodiceInvioIstat {
      get { return codiceinvioistat; }
      set {
        codiceinvioistat = value;
        OnPropertyChanged("CodiceInvioIstat");
      }
    }
  }
}
