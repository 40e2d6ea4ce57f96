/*
 * Bank account record whose setters store the value and call OnPropertyChanged with the property's
 * name. Beside the account data it holds an IdAnagrafica and a transaction count and total.
 */
namespace ListaNetti.Model;

using Libreria;
using System.ComponentModel.DataAnnotations;

public class Conticorrenti:ZENRELORModel
{    
    int id;
    public int Id
    {
        get { return id; }
        set { id = value;OnPropertyChanged(nameof(Id)); }
    }
    int idanagrafica;
    public int IdAnagrafica
    {
        get { return idanagrafica; }
        set { idanagrafica = value;OnPropertyChanged(nameof(IdAnagrafica)); }
    }

    string iban;
    /// <summary>
    /// LunghezzaMax(27) declares the length limit for this value; the setter itself stores any
    /// string, null included, unchanged.
    /// </summary>
    [LunghezzaMax(27)]
    public string Iban
    {
        get { return iban; }
        set { iban = value;OnPropertyChanged(nameof(Iban)); }
    }
    string bic;
    [LunghezzaMax(11)]
    public string Bic
    {
        get { return bic; }
        set { bic = value;OnPropertyChanged(nameof(Bic)); }
    }

    /// <summary>
    /// Nullable, so null is distinct from false and stays null until set.
    /// </summary>
    bool? swpredefinito;
    public bool? swPredefinito
    {
        get { return swpredefinito; }
        set { swpredefinito = value;OnPropertyChanged(nameof(swPredefinito)); }
    }

    string intestatario;
    [LunghezzaMax(27)]
    public string Intestatario
    {
        get { return intestatario; }
        set { intestatario = value; OnPropertyChanged(nameof(Intestatario)); }
    }
    
    /// <summary>
    /// Both counters are stored as given; nothing here recomputes NumeroTransazioni or
    /// TotaleTransazioni from other fields.
    /// </summary>
    int numerotransazioni;
    public int NumeroTransazioni
    {
        get { return numerotransazioni; }
        set { numerotransazioni = value; OnPropertyChanged(nameof(NumeroTransazioni)); }
    }
    decimal totaletransazioni;
    public decimal TotaleTransazioni
    {
        get { return totaletransazioni; }
        set { totaletransazioni = value; OnPropertyChanged(nameof(TotaleTransazioni)); }
    }


    string descrizione;
    public string Descrizione
    {
        get { return descrizione; }
        set { descrizione = value;OnPropertyChanged(nameof(Descrizione)); }
    }
}
