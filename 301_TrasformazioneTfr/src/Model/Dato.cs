/*
 * Holds one grid row: the employee name, the payout amount and its tax, plus the ids of the footer
 * and severance records that TrasformazioneTfrProvider.TrasformaTfr updates. Every setter raises
 * OnPropertyChanged with the property's name so that bound controls refresh.
 */
using Libreria;

namespace TrasformazioneTfr.Model
{
  /// <summary>
  /// One row per payslip that paid out severance, with the ids of bridator footer and severance records
  /// so both can be updated.
  /// </summary>
  public class Dato : Libreria.ZENRELORModel
  {
    #region properties

    #region IdCedolinoPiede
    private int idcedolinopiede;

    public int IdCedolinoPiede
    {
      get { return idcedolinopiede; }
      set
      {
        idcedolinopiede = value;
        OnPropertyChanged("IdCedolinoPiede");
      }
    }
    #endregion

    #region IdCedolinoTfr
    private int idcedolinotfr;

    public int IdCedolinoTfr
    {
      get { return idcedolinotfr; }
      set
      {
        idcedolinotfr = value;
        OnPropertyChanged("IdCedolinoTfr");
      }
    }
    #endregion

    #region dipendente
    private string dipendente;

    public string Dipendente
    {
      get { return dipendente; }
      set
      {
        dipendente = value;
        OnPropertyChanged("Dipendente");
      }
    }
    #endregion

    #region ImportoTfr
    /// <summary>
    /// Copied from the first severance record's TfrErogato. TrasformaTfr writes it into the advance
    /// or early-payout fields.
    /// </summary>
    private decimal? importotfr;

    public decimal? ImportoTfr
    {
      get { return importotfr; }
      set
      {
        importotfr = value;
        OnPropertyChanged("ImportoTfr");
      }
    }
    #endregion

    #region RitenuteTfr
    /// <summary>
    /// Copied from the first footer's RitenuteSaldoTfr and moved into the matching tax field on
    /// transform.
    /// </summary>
    private decimal? ritenutetfr;

    public decimal? RitenuteTfr
    {
      get { return ritenutetfr; }
      set
      {
        ritenutetfr = value;
        OnPropertyChanged("RitenuteTfr");
      }
    }
    #endregion

    #region Selezionato
    /// <summary>
    /// Set by the user. Only rows with this true are sent to TrasformaTfr, and at least one such
    /// row enables the transform command.
    /// </summary>
    private bool selezionato;

    public bool Selezionato
    {
      get { return selezionato; }
      set
      {
        selezionato = value;
        OnPropertyChanged("Selezionato");
      }
    }
    #endregion

    #endregion
  }
}
