/*
 * A bilateral fund as the provider copies it from the entibilaterali table: id, code, description
 * and up to three IBANs. QuoteEntiVVM matches summary rows to it by Id and copies Iban1 to Iban3
 * onto each payment slip.
 */
using Libreria;

namespace QuoteEnti.Model
{
  public class Enti : ZENRELORModel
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
    /// <summary>
    /// Where the payment reason is built from it, Codice must have at least two characters, because
    /// its last two are taken.
    /// </summary>
    private string codice;

    public string Codice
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
    private string iban1;

    public string Iban1
    {
      get { return iban1; }
      set 
      { 
        iban1 = value;
        OnPropertyChanged( "Iban1" );
      }
    }

    private string iban2;

    public string Iban2
    {
      get { return iban2; }
      set 
      { 
        iban2 = value;
        OnPropertyChanged( "Iban2" );
      }
    }

    private string iban3;

    public string Iban3
    {
      get { return iban3; }
      set 
      { 
        iban3 = value;
        OnPropertyChanged( "Iban3" );
      }
    }


  }

}
