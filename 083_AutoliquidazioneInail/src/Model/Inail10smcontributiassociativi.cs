/*
 * Bindable record of association contributions for one year, tied to IdInailContributi, holding
 * the regulation, advance, net regulation and installment amounts.
 */
using Libreria;

namespace AutoliquidazioneInail.Model;

/// <summary>
/// Each setter raises OnPropertyChanged with the exact property name, so bindings refresh; renaming
/// a property without updating bridator string silently breaks those bindings.
/// </summary>
public class Inail10smcontributiassociativi : ZENRELORModel
{
    private int id;
    public int Id
    {
        get { return id; }
        set
        {
            id = value;
            // Every setter notifies even when the value is unchanged, so assigning the same Id
            // again still triggers listeners.
            OnPropertyChanged(propertyName: "Id");
        }
    }
    private int idinailcontributi;
    public int IdInailContributi
    {
        get { return idinailcontributi; }
        set
        {
            idinailcontributi = value;
            OnPropertyChanged(propertyName: "IdInailContributi");
        }
    }
    private int anno;
    public int Anno
    {
        get { return anno; }
        set
        {
            anno = value;
            OnPropertyChanged(propertyName: "Anno");
        }
    }
    /// <summary>
    /// The four amounts are decimal?, so null means not set and stays distinct from zero; a sum
    /// with a null operand gives null.
    /// </summary>
    private decimal? importoregolazione;
    public decimal? ImportoRegolazione
    {
        get { return importoregolazione; }
        set
        {
            importoregolazione = value;
            OnPropertyChanged(propertyName: "ImportoRegolazione");
        }
    }
    private decimal? importoanticipato;
    public decimal? ImportoAnticipato
    {
        get { return importoanticipato; }
        set
        {
            importoanticipato = value;
            OnPropertyChanged(propertyName: "ImportoAnticipato");
        }
    }
    /// <summary>
    /// NettoRegolazione is stored exactly as given; nothing here recalculates it when
    /// ImportoRegolazione or ImportoAnticipato change.
    /// </summary>
    private decimal? nettoregolazione;
    public decimal? NettoRegolazione
    {
        get { return nettoregolazione; }
        set
        {
            nettoregolazione = value;
            OnPropertyChanged(propertyName: "NettoRegolazione");
        }
    }
    private decimal? importorata;
    public decimal? ImportoRata
    {
        get { return importorata; }
        set
        {
            importorata = value;
            OnPropertyChanged(propertyName: "ImportoRata");
        }
    }
}
