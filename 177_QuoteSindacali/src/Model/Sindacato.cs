/*
 * Bindable union record loaded by the provider from the sindacati table. Its Descrizione and Iban
 * fill the report's Sindacato and Iban parameters.
 */
using Libreria;
using Libreria.Model;

namespace QuoteSindacali.Model
{
  public class Sindacato : ZENRELORModel
  {
    /// <summary>
    /// Matched against cedolini.IdSindacato, where 0 means no union.
    /// </summary>
    private int id;
    public int Id
    {
      get { return id; }
      set { id = value; OnPropertyChanged("Id"); }
    }

    private string codice;
    public string Codice
    {
      get { return codice; }
      set { codice = value; OnPropertyChanged("Codice"); }
    }

    private string descrizione;
    public string Descrizione
    {
      get { return descrizione; }
      set { descrizione = value; OnPropertyChanged("Descrizione"); }
    }

    private string iban;
    public string Iban
    {
      get { return iban; }
      set { iban = value; OnPropertyChanged("Iban"); }
    }

  }
}
