/*
 * One row of the collection summary, for a company, a fund and a month of the chosen year, with
 * the count of employees, their summed base and their summed contribution. GetListaQuote creates
 * the row the first time that company, fund and month appear, then adds each further employee's
 * figures into it.
 */
using Libreria;

namespace QuoteEnti.Model
{
  public class RaccoltaEnte : ZENRELORModel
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
    /// <summary>
    /// Only a display name, and empty when the company id is not among the preloaded companies.
    /// </summary>
    private string azienda;

    public string Azienda
    {
      get { return azienda; }
      set 
      { 
        azienda = value;
        OnPropertyChanged( "Azienda" );
      }
    }
    private int idente;

    public int IdEnte
    {
      get { return idente; }
      set 
      { 
        idente = value;
        OnPropertyChanged( "IdEnte" );
      }
    }
    private string ente;

    public string Ente
    {
      get { return ente; }
      set 
      { 
        ente = value;
        OnPropertyChanged( "Ente" );
      }
    }
    /// <summary>
    /// Grows by one for each employee, so an employee with several payslips in the month is counted
    /// once.
    /// </summary>
    private int addetti;

    public int Addetti
    {
      get { return addetti; }
      set 
      { 
        addetti = value;
        OnPropertyChanged( "Addetti" );
      }
    }
    /// <summary>
    /// Is 1 to 12, the remainder of MeseCompetenza by 100: 202403 gives year 2024 and month 3.
    /// </summary>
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
    private decimal imponibile;

    public decimal Imponibile
    {
      get { return imponibile; }
      set 
      { 
        imponibile = value;
        OnPropertyChanged( "Imponibile" );
      }
    }
    private decimal contributo;

    public decimal Contributo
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
