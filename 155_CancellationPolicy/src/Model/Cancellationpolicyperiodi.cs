/*
 * Represents one period of a cancellation policy: GiorniAnticipo days of notice, mapped to a
 * method by IdCancellationPolicyMetodi, with IdCancellationPolicy linking back to the policy.
 * Descrizione holds the method's name, which CancellationPolicyVVM copies from ListaMetodi for
 * display. Validation treats 0 in either required field as missing.
 */
using Libreria;
using System.ComponentModel;

namespace CancellationPolicy.Model;

public class Cancellationpolicyperiodi : ZENRELORModel, IDataErrorInfo
{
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


    private int? idcancellationpolicy;
    public int? IdCancellationPolicy
    {
        get
        {
            return idcancellationpolicy;
        }
        set
        {
            idcancellationpolicy = value;
            OnPropertyChanged("IdCancellationPolicy");
        }
    }

    private int giornianticipo;
    [CifreIntere(3)]
    public int GiorniAnticipo
    {
        get
        {
            return giornianticipo;
        }
        set
        {
            giornianticipo = value;
            OnPropertyChanged("GiorniAnticipo");
        }
    }

    /// <summary>
    /// Non-nullable, so 0 is the unset value, and the indexer rejects it.
    /// </summary>
    private int idcancellationpolicymetodi;
    public int IdCancellationPolicyMetodi
    {
        get
        {
            return idcancellationpolicymetodi;
        }
        set
        {
            idcancellationpolicymetodi = value;
            OnPropertyChanged("IdCancellationPolicyMetodi");
        }
    }



    public string Error
    {
        get { return null; }
    }
    /// <summary>
    /// Both checks always run, so IsValid ends false if either field is 0, and each message goes
    /// only to its own column. Example: GiorniAnticipo 0 with method 4 gives "Campo obbligatorio"
    /// for GiorniAnticipo, null for IdCancellationPolicyMetodi, and IsValid false.
    /// </summary>
    public string this[string columnName]
    {
        get
        {
            IsValid = true;
            string sErrorMessage = "Campo obbligatorio";
            string sret = null;
            if (GiorniAnticipo == 0)
            {
                IsValid = false;
                if (columnName == "GiorniAnticipo") sret = sErrorMessage;
            }
            if (IdCancellationPolicyMetodi == 0)
            {
                IsValid = false;
                if (columnName == "IdCancellationPolicyMetodi") sret = sErrorMessage;
            }
            return sret;
        }
    }

    /// <summary>
    /// Display copy of the method name, set by the view model rather than entered by the user.
    /// </summary>
    private string descrizione;
    public string Descrizione
    {
        get
        {
            return descrizione;
        }
        set
        {
            descrizione = value;
            OnPropertyChanged("Descrizione");
        }
    }

}
