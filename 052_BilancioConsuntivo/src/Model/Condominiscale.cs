/*
 * Holds one staircase of a company: its id, owning company, code, description and optional count
 * of units. It reports validation errors to WPF bindings through IDataErrorInfo, and it sets the
 * inherited IsValid flag on every indexer call.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioConsuntivo.Model;


public class Condominiscale : ZENRELORModel, IDataErrorInfo
{
    int id;
    public int Id
    {
        get { return id; }
        set
        {
            id = value;
            base.OnPropertyChanged("Id");
        }
    }

    short idazienda;
    public short IdAzienda
    {
        get { return idazienda; }
        set
        {
            idazienda = value;
            base.OnPropertyChanged("IdAzienda");
        }
    }

    string codice;
    [LunghezzaMax(10)]
    public string Codice
    {
        get => codice;
        set
        {
            codice = value;
            base.OnPropertyChanged("Codice");
        }
    }

    string descrizione;
    [LunghezzaMax(30)]
    public string Descrizione
    {
        get => descrizione;
        set
        {
            descrizione = value;
            base.OnPropertyChanged("Descrizione");
        }
    }

    int? numeroimmobili;
    public int? NumeroImmobili
    {
        get => numeroimmobili;
        set
        {
            numeroimmobili = value;
            base.OnPropertyChanged("NumeroImmobili");
        }
    }

    /// <summary>
    /// No object-level message, so only the indexer reports per-field errors.
    /// </summary>
    public string Error => null;

    /// <summary>
    /// Checks all three required fields on every call, whatever column is asked for. IsValid
    /// therefore describes the whole object, while the returned text concerns only the requested
    /// column. For example, with Codice empty and Descrizione filled, asking for "Descrizione"
    /// returns null but leaves IsValid false.
    /// </summary>
    public string this[string columnName]
    {
        get
        {
            string messaggiotrovato = "Campo obbligatorio";
            // Reset first, so a field fixed since the last call no longer marks the object
            // invalid.
            base.IsValid = true;

            string ss = null;
            // A zero company id counts as missing. NumeroImmobili is nullable and is not checked.
            if (this.IdAzienda == 0)
            {
                base.IsValid = false;
                if (columnName == "IdAzienda")
                    ss = messaggiotrovato;
            }
            if (string.IsNullOrEmpty(this.Codice))
            {
                base.IsValid = false;
                if (columnName == "Codice")
                    ss = messaggiotrovato;
            }
            if (string.IsNullOrEmpty(this.Descrizione))
            {
                base.IsValid = false;
                if (columnName == "Descrizione")
                    ss = messaggiotrovato;
            }
            return ss;
        }
    }

}
