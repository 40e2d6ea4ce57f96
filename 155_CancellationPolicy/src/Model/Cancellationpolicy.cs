/*
 * Holds one cancellation policy as a bindable model. Each setter stores the value and raises
 * OnPropertyChanged with the property name, so bound views refresh. Validation runs through
 * IDataErrorInfo, where only a missing Descrizione counts as an error. ListaPeriodi carries the
 * policy's periods for display and editing.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace CancellationPolicy.Model;

/// <summary>
/// A named cancellation policy; bridator periods are kept in ListaPeriodi and link back through
/// IdCancellationPolicy.
/// </summary>
public class Cancellationpolicy : ZENRELORModel, IDataErrorInfo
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

    private string testo;
    [LunghezzaMax(999)]
    public string Testo
    {
        get
        {
            return testo;
        }
        set
        {
            testo = value;
            OnPropertyChanged("Testo");
        }
    }


    /// <summary>
    /// Nullable, so a policy can have no day count for cancelling a guaranteed booking, which is
    /// distinct from 0.
    /// </summary>
    private int? giornicancellazioneprenotazionegarantita;
    public int? GiorniCancellazionePrenotazioneGarantita
    {
        get
        {
            return giornicancellazioneprenotazionegarantita;
        }
        set
        {
            giornicancellazioneprenotazionegarantita = value;
            OnPropertyChanged("GiorniCancellazionePrenotazioneGarantita");
        }
    }

    /// <summary>
    /// Nullable obsolete flag; the view model passes swIncludiObsoleti to the provider when it
    /// loads policies.
    /// </summary>
    private bool? swobsoleto;
    public bool? swObsoleto
    {
        get
        {
            return swobsoleto;
        }
        set
        {
            swobsoleto = value;
            OnPropertyChanged("swObsoleto");
        }
    }



    /// <summary>
    /// The period list always starts empty and non-null, so a new policy can be shown and bridator
    /// periods iterated straight away.
    /// </summary>
    public Cancellationpolicy()
    {
        ListaPeriodi = new ObservableCollection<Cancellationpolicyperiodi>();
    }

    /// <summary>
    /// The object-level error is always null, so errors surface only per column through the
    /// indexer.
    /// </summary>
    public string Error
    {
        get { return null; }
    }
    /// <summary>
    /// Queried per column name. IsValid is reset to true and recomputed from the whole object on
    /// every call, so it turns false whenever Descrizione is null or empty, even when another
    /// column is asked for. The message comes back only for "Descrizione": with Descrizione empty,
    /// asking for "Testo" returns null but still leaves IsValid false.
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


    private ObservableCollection<Cancellationpolicyperiodi> listaperiodi;
    public ObservableCollection<Cancellationpolicyperiodi> ListaPeriodi
    {
        get
        {
            return listaperiodi;
        }
        // Replacing the whole collection raises the ListaPeriodi change;
        // CancellationPolicyVVM.AggiungiPeriodo relies on this after re-sorting.
        set
        {
            listaperiodi = value;
            OnPropertyChanged("ListaPeriodi");
        }
    }

}
