/*
 * Holds one fund amount for a company, a month and a year, with the base and the contribution as
 * nullable decimals so that they can be left unset. Each setter stores its value and then calls
 * OnPropertyChanged with that property's name.
 */
using Libreria;

namespace QuoteEnti.Model
{
  public class DatoEnte : ZENRELORModel
  {
    private int idazienda;

    public int IdAzienda
    {
      get { return idazienda; }
      set 
      { 
        idazienda = value;
        OnPropertyChanged( "IdAzienda" );
      }
    }
    private Enti ente;

    public Enti Ente
    {
      get { return ente; }
      set 
      { 
        ente = value;
        OnPropertyChanged( "Ente" );
      }
    }
    /// <summary>
    /// Computed on each read from Ente and has no notification of its own; it gives an empty string
    /// while no fund is set.
    /// </summary>
    public string DescrizioneEnte
    {
      get
      {
        return Ente != null ? Ente.Descrizione : string.Empty;
      }
    }
    private int mese;

    public int Mese
    {
      get { return mese; }
      set 
      { 
        mese = value;
        OnPropertyChanged( "Mese" );
      }
    }
    private int anno;

    public int Anno
    {
      get { return anno; }
      set 
      { 
        anno = value;
        OnPropertyChanged( "Anno" );
      }
    }
    /// <summary>
    /// Null means no base has been set, which is different from a base of zero.
    /// </summary>
    private decimal? imponibile;

    public decimal? Imponibile
    {
      get { return imponibile; }
      set 
      { 
        imponibile = value;
        OnPropertyChanged( "Imponibile" );
      }
    }
    private decimal? contributo;

    public decimal? Contributo
    {
      get { return contributo; }
      set 
      { 
        contributo = value;
        OnPropertyChanged( "Contributo" );
      }
    }

  }
}
