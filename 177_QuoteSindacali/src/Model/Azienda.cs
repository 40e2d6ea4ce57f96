/*
 * Bindable company record built by the provider from the aziende table, taking Descrizione and
 * CodiceFiscale from the related anagrafica. Each setter raises OnPropertyChanged with its
 * property name.
 */
using Libreria;
using Libreria.Model;

namespace QuoteSindacali.Model
{
  public class Azienda : ZENRELORModel
  {

    private int id;
    /// <summary>
    /// Matched against IdAzienda of dues rows and of payslip employment relations.
    /// </summary>
    public int Id
    {
      get { return id; }
      set { id = value; OnPropertyChanged("Id"); }
    }

    private int codice;
    public int Codice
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

    /// <summary>
    /// The company's tax code, printed as the CFAzienda report parameter.
    /// </summary>
    private string codiceFiscale;

    public string CodiceFiscale
    {
      get { return codiceFiscale; }
      set { codiceFiscale = value; OnPropertyChanged("CodiceFiscale"); }
    }

  }
}
