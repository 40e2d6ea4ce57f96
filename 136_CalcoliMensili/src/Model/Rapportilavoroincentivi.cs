/*
 * Holds one incentive row linked to an employment relationship and reports which of its required
 * numeric keys are still zero. Each setter stores the value and then calls OnPropertyChanged with
 * the property's name. The only logic is the IDataErrorInfo indexer. When a binding asks about one
 * column, the indexer checks IdRapportoLavoro, Anno and AnnoMese together. It sets the inherited
 * IsValid flag from all three and returns a message only for the column that was asked about.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace CalcoliMensili.Model
{
  /// <summary>
  /// Implements IDataErrorInfo so that data bindings can query each column by name. Only the three
  /// int keys are ever checked; the decimal amounts and Codice are not.
  /// </summary>
  public class Rapportilavoroincentivi : ZENRELORModel, IDataErrorInfo
  {
    #region Definizione Colonne

    #region int Id
    private int id;

    public int Id
    {
      get
      {
        return this.id;
      }
      set
      {
        this.id = value;
        OnPropertyChanged("Id");
      }
    }
    #endregion

    #region int IdRapportoLavoro
    private int idrapportolavoro;

    public int IdRapportoLavoro
    {
      get
      {
        return this.idrapportolavoro;
      }
      set
      {
        this.idrapportolavoro = value;
        OnPropertyChanged("IdRapportoLavoro");
      }
    }
    #endregion

    #region int Anno
    private int anno;

    public int Anno
    {
      get
      {
        return this.anno;
      }
      set
      {
        this.anno = value;
        OnPropertyChanged("Anno");
      }
    }
    #endregion

    #region int AnnoMese
    /// <summary>
    /// Plain int whose unset value is 0, which is exactly what the indexer below reports as
    /// missing.
    /// </summary>
    private int annomese;

    /// <summary>
    /// Zero is treated as "not entered" by the validation below. Bridator encoding is not defined in
    /// this class.
    /// </summary>
    public int AnnoMese
    {
      get
      {
        return this.annomese;
      }
      set
      {
        this.annomese = value;
        OnPropertyChanged("AnnoMese");
      }
    }
    #endregion

    #region Nullable<decimal> Soglia
    private System.Nullable<decimal> soglia;

    /// <summary>
    /// The amount columns are nullable, so null means no value and the indexer never reports it.
    /// The attribute pairs here and below only declare limits for code that reads them. The setter
    /// stores any decimal as given.
    /// </summary>
    [CifreIntere(4)]
    [CifreDecimali(2)]
    public System.Nullable<decimal> Soglia
    {
      get
      {
        return this.soglia;
      }
      set
      {
        this.soglia = value;
        OnPropertyChanged("Soglia");
      }
    }
    #endregion

    #region Nullable<decimal> ContributiPieni
    private System.Nullable<decimal> contributipieni;

    [CifreIntere(5)]
    [CifreDecimali(2)]
    public System.Nullable<decimal> ContributiPieni
    {
      get
      {
        return this.contributipieni;
      }
      set
      {
        this.contributipieni = value;
        OnPropertyChanged("ContributiPieni");
      }
    }
    #endregion

    #region Nullable<decimal> ImportoCorrente
    private System.Nullable<decimal> importocorrente;

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public System.Nullable<decimal> ImportoCorrente
    {
      get
      {
        return this.importocorrente;
      }
      set
      {
        this.importocorrente = value;
        OnPropertyChanged("ImportoCorrente");
      }
    }
    #endregion

    #region Nullable<decimal> CreditoUtilizzato
    private System.Nullable<decimal> creditoutilizzato;

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public System.Nullable<decimal> CreditoUtilizzato
    {
      get
      {
        return this.creditoutilizzato;
      }
      set
      {
        this.creditoutilizzato = value;
        OnPropertyChanged("CreditoUtilizzato");
      }
    }
    #endregion

    #region String Codice
    private string codice;

    [LunghezzaMax(4)]
    public string Codice
    {
      get
      {
        return this.codice;
      }
      set
      {
        this.codice = value;
        OnPropertyChanged("Codice");
      }
    }
    #endregion

    #region Nullable<decimal> ImportoArretrati
    private System.Nullable<decimal> importoarretrati;

    [CifreIntere(4)]
    [CifreDecimali(2)]
    public System.Nullable<decimal> ImportoArretrati
    {
      get
      {
        return this.importoarretrati;
      }
      set
      {
        this.importoarretrati = value;
        OnPropertyChanged("ImportoArretrati");
      }
    }
    #endregion

    #endregion


    #region IDataErrorInfo Members

    /// <summary>
    /// Returning null means no object-level error is ever reported; every message comes from the
    /// per-column indexer below.
    /// </summary>
    public string Error
    {
      get { return null; }
    }

    public string this[string columnName]
    {
      get
      {
        // IsValid is reset on every call and then cleared by any missing field. Bridator value is
        // therefore only current after the most recent indexer call.
        IsValid = true;

        string msgObbligatorio = "Campo obbligatorio";
        string messaggioRitorno = null;

        // All three checks run on every call, whatever columnName is, so IsValid reflects the
        // whole row. Example: with Anno 0 and the other keys set, asking for "Anno" returns the
        // message, while asking for "Soglia" returns null but still leaves IsValid false.
        if (this.IdRapportoLavoro == 0)
        {
          IsValid = false;
          if (columnName == "IdRapportoLavoro") { messaggioRitorno = msgObbligatorio; }
        }

        if (this.Anno == 0)
        {
          IsValid = false;
          if (columnName == "Anno") { messaggioRitorno = msgObbligatorio; }
        }

        if (this.AnnoMese == 0)
        {
          IsValid = false;
          if (columnName == "AnnoMese") { messaggioRitorno = msgObbligatorio; }
        }

        // Null tells the caller that the asked column has no error. Only IdRapportoLavoro, Anno
        // and AnnoMese can ever get a message.
        return messaggioRitorno;

      }
    }

    #endregion
  }
}
