/*
 * Describes one cancellation method as a bindable model, which periods refer to through
 * IdCancellationPolicyMetodi. It groups an advance (TipoAnticipo, PercentualeAnticipo,
 * NottiAnticipo), a penalty (PercentualePenale, NottiPenale, swPenaleGiornoArrivo) and a
 * non-refundable flag. Every setter raises OnPropertyChanged with its own property name.
 * IDataErrorInfo reports only a missing Descrizione as an error.
 */
using Libreria;
using System.ComponentModel;

namespace CancellationPolicy.Model;

public class Cancellationpolicymetodi : ZENRELORModel, IDataErrorInfo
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

    private string descrizione;
    [LunghezzaMax(50)]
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

    private string tipoanticipo;
    /// <summary>
    /// Single-character code; the values offered are the Codice entries that CancellationPolicyVVM
    /// builds in ListaTipiAnticipo.
    /// </summary>
    [LunghezzaMax(1)]
    public string TipoAnticipo
    {
        get
        {
            return tipoanticipo;
        }
        set
        {
            tipoanticipo = value;
            OnPropertyChanged("TipoAnticipo");
        }
    }

    private bool? swnonrimborsabile;
    /// <summary>
    /// Nullable, so null is a third state besides true and false.
    /// </summary>
    public bool? swNonRimborsabile
    {
        get
        {
            return swnonrimborsabile;
        }
        set
        {
            swnonrimborsabile = value;
            OnPropertyChanged("swNonRimborsabile");
        }
    }
    
    /// <summary>
    /// The percentages and night counts are all nullable: null leaves that part unset, which is
    /// distinct from 0.
    /// </summary>
    private int? percentualeanticipo;
    [CifreIntere(3)]
    public int? PercentualeAnticipo
    {
        get
        {
            return percentualeanticipo;
        }
        set
        {
            percentualeanticipo = value;
            OnPropertyChanged("PercentualeAnticipo");
        }
    }

    private int? nottianticipo;
    [CifreIntere(3)]
    public int? NottiAnticipo
    {
        get
        {
            return nottianticipo;
        }
        set
        {
            nottianticipo = value;
            OnPropertyChanged("NottiAnticipo");
        }
    }

    private int? percentualepenale;
    [CifreIntere(3)]
    public int? PercentualePenale
    {
        get
        {
            return percentualepenale;
        }
        set
        {
            percentualepenale = value;
            OnPropertyChanged("PercentualePenale");
        }
    }

    private int? nottipenale;
    [CifreIntere(3)]
    public int? NottiPenale
    {
        get
        {
            return nottipenale;
        }
        set
        {
            nottipenale = value;
            OnPropertyChanged("NottiPenale");
        }
    }

    private bool? swpenalegiornoarrivo;
    /// <summary>
    /// Nullable like swNonRimborsabile, so unset and false remain different values.
    /// </summary>
    public bool? swPenaleGiornoArrivo
    {
        get
        {
            return swpenalegiornoarrivo;
        }
        set
        {
            swpenalegiornoarrivo = value;
            OnPropertyChanged("swPenaleGiornoArrivo");
        }
    }

    /// <summary>
    /// Always null, so errors are reported only per column.
    /// </summary>
    public string Error
    {
        get { return null; }
    }
    /// <summary>
    /// Same rule as Cancellationpolicy: IsValid is recomputed on every call from Descrizione alone,
    /// so none of the advance or penalty fields affect it. The message is returned only when the
    /// Descrizione column is queried.
    /// </summary>
    public string this[string columnName]
    {
        get 
        {
            IsValid = true;
            string sErrorMessage = "Campo obbligatorio";
            string sret = null;
            if (string.IsNullOrEmpty(Descrizione))
            {
                IsValid = false;
                if (columnName == "Descrizione") sret = sErrorMessage;
            }
            return sret;
        }
    }
}
