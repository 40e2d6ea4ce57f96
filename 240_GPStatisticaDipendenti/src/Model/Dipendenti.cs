/*
 * Employee record used for the view-model's employee list. Each setter stores the value and then
 * calls OnPropertyChanged with that property's own name. IdCentroCosto is nullable, so an employee
 * may carry no cost centre.
 */
using Libreria;

namespace GPStatisticaDipendenti.Model
{
  public class Dipendenti: ZENRELORModel
  {
    #region Varibili/ Proprietà

    private int id;
    public int Id
    {
      get { return id; }
      set
      {
        id = value;
        OnPropertyChanged("Id");
      }
    }

    private int progressivoassunzione;
    public int ProgressivoAssunzione
    {
      get { return progressivoassunzione; }
      set
      {
        progressivoassunzione = value;
        OnPropertyChanged("ProgressivoAssunzione");
      }
    }

    private string nome;
    public string Nome
    {
      get { return nome; }
      set
      {
        nome = value;
        OnPropertyChanged("Nome");
      }
    }

    /// <summary>
    /// Null means no cost centre is assigned.
    /// </summary>
    private int? idcentrocosto;
    public int? IdCentroCosto
    {
      get { return idcentrocosto; }
      set
      {
        idcentrocosto = value;
        OnPropertyChanged("IdCentroCosto");
      }
    }

    #endregion
  }
}
