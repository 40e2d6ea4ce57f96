/*
 * One payment slip, which QuoteEntiVVM.Stampa builds from a summary row when the print type is not
 * S. The bank description, branch and city come from the row's Azienda, the three IBANs come from
 * its Enti, and the amount comes from the row's contribution. The whole list of slips goes to
 * ElsatixXPS together with a new UCVersamento.
 */
using Libreria;

namespace QuoteEnti.Model
{
  public class Versamento : ZENRELORModel
  {

    /// <summary>
    /// Stays null when the company's first account has no IBAN, or when its ABI/CAB codes match no
    /// bank entry.
    /// </summary>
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

    private string ragionprinevane;

    public string RagionprineVane
    {
      get { return ragionprinevane; }
      set 
      { 
        ragionprinevane = value;
        OnPropertyChanged( "RagionprineVane" );
      }
    }

    private string entebilaterale;

    public string EnteBilaterale
    {
      get { return entebilaterale; }
      set 
      { 
        entebilaterale = value;
        OnPropertyChanged( "EnteBilaterale" );
      }
    }
    /// <summary>
    /// Iban1 to Iban3 are empty strings when the row's fund is not in ListaEnti.
    /// </summary>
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

    /// <summary>
    /// The row's Contributo: the percentage part plus the fixed amounts, summed over the month's
    /// employees.
    /// </summary>
    private decimal importo;

    public decimal Importo
    {
      get { return importo; }
      set
      {
        importo = value;
        OnPropertyChanged( "Importo" );
      }
    }
    /// <summary>
    /// Holds the fund description, or for one licence and company-name match a built text instead.
    /// For a fund code ending in 07, year 2024 and month 3 that text reads "EBNT MULTI 07 2403"
    /// followed by the company name.
    /// </summary>
    private string causale;

    public string Causale
    {
      get { return causale; }
      set 
      { 
        causale = value;
        OnPropertyChanged( "Causale" );
      }
    }

  }
}
