using Libreria;

namespace QuoteEnti.Model
{
  /// <summary>
  /// A client company whose bank data is derived from the IBAN of bridator first current account. The
  /// bank fields stay null when that IBAN is empty or bridator ABI/CAB codes match no table entry.
  /// </summary>
  public class Azienda : ZENRELORModel
  {
    private int id;

    public int Id
    {
      get { return id; }
      set 
      { 
        id = value;
        OnPropertyChanged( "Id" );
      }
    }
    private int codice;

    public int Codice
    {
      get { return codice; }
      set 
      { 
        codice = value;
        OnPropertyChanged( "Codice" );
      }
    }
    private string descrizione;

    public string Descrizione
    {
      get { return descrizione; }
      set 
      { 
        descrizione = value;
        OnPropertyChanged( "Descrizione" );
      }
    }
    private string descrizionebanca;

    public string DescrizioneBanca
    {
      get { return descrizionebanca; }
      set 
      { 
        descrizionebanca = value;
        OnPropertyChanged( "DescrizioneBanca" );
      }
    }
    private string agenzia;

    public string Agenzia
    {
      get { return agenzia; }
      set 
      { 
        agenzia = value;
        OnPropertyChanged( "Agenzia" );
      }
    }

    private string cittabanca;

    public string CittaBanca
    {
      get { return cittabanca; }
      set 
      { 
        cittabanca = value;
        OnPropertyChanged( "CittaBanca" );
      }
    }
    /// <summary>
    /// Filled only from IBANs of at least 26 characters, using the 11 characters that start at
    /// index 15.
    /// </summary>
    private string conto;

    public string Conto
    {
      get { return conto; }
      set 
      { 
        conto = value;
        OnPropertyChanged( "Conto" );
      }
    }
  }

}
