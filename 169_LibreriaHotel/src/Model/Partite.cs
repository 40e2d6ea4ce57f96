using System;
using System.ComponentModel;
using Libreria;

namespace LibreriaHotel.Model;

/// <summary>
/// Model for an open customer or supplier item. It implements IDataErrorInfo so WPF bindings can
/// ask for an error message one property at a time.
/// </summary>
public class Partite: ZENRELORModel, IDataErrorInfo
{
    #region Costruttori
    /// <summary>
    /// Costruttore pubblico del modello.
    /// </summary>
    public Partite()
    {
        // Valori impostati per default nel constructor vengono sovrascritti 
        // dai default nel database (istruzione HasDefaultValueSql o HasDefaultValue in Entity Framework)
    }
    #endregion

    #region Dichiarazione membri privati
    private int id;
    private int idaziendaattivita;
    private int idclifor;
    private string tipo;
    private DateTime datadocumento;
    private string numerodocumento;
    private string descrizione;
    private decimal importo;
    private int? idcassa;
    private Clifor clifor;
    private object tipopagamento;
    #endregion

    #region Proprietà
    /// <summary>
    /// Id. (Chiave primaria)
    /// </summary>
    public int Id
    {
        get => id;
        set
        {
            // Like every setter in these models, it raises the change notification even when the
            // new value equals the old one, so bound views refresh on every assignment.
            id = value;
            OnPropertyChanged(nameof(Id));
        }
    }

    /// <summary>
    /// Id.riferimento alla tabella aziende
    /// </summary>
    public int IdAziendaAttivita
    {
        get => idaziendaattivita;
        set
        {
            idaziendaattivita = value;
            OnPropertyChanged(nameof(IdAziendaAttivita));
        }
    }

    /// <summary>
    /// Id.riferimento alla tabella clifor
    /// </summary>
    public int IdClifor
    {
        get => idclifor;
        set
        {
            idclifor = value;
            OnPropertyChanged(nameof(IdClifor));
        }
    }

    /// <summary>
    /// Tipo del movimento
    /// </summary>
    [LunghezzaMax(1)]
    public string Tipo
    {
        get => tipo;
        set
        {
            tipo = value;
            OnPropertyChanged(nameof(Tipo));
        }
    }

    /// <summary>
    /// Data del documento
    /// </summary>
    public DateTime DataDocumento
    {
        get => datadocumento;
        set
        {
            datadocumento = value;
            OnPropertyChanged(nameof(DataDocumento));
        }
    }

    /// <summary>
    /// Numero del documento
    /// </summary>
    [LunghezzaMax(20)]
    public string NumeroDocumento
    {
        get => numerodocumento;
        set
        {
            numerodocumento = value;
            OnPropertyChanged(nameof(NumeroDocumento));
        }
    }

    /// <summary>
    /// Descrizione della partita
    /// </summary>
    [LunghezzaMax(50)]
    public string Descrizione
    {
        get => descrizione;
        set
        {
            descrizione = value;
            OnPropertyChanged(nameof(Descrizione));
        }
    }

    /// <summary>
    /// Importo da incassare
    /// </summary>
    [CifreIntere(6)]
    [CifreDecimali(2)]
    public decimal Importo
    {
        get => importo;
        set
        {
            importo = value;
            OnPropertyChanged(nameof(Importo));
        }
    }

    /// <summary>
    /// Id.riferimento alla tabella cassa
    /// </summary>
    public int? IdCassa
    {
        // A null value means the item has no link to a cash register.
        get => idcassa;
        set
        {
            idcassa = value;
            OnPropertyChanged(nameof(IdCassa));
        }
    }

    /// <summary>
    /// Cliente/fornitore della partita
    /// </summary>
    public Clifor Clifor
    {
        // Navigation object for the customer or supplier. The setter does not keep it in step with
        // IdClifor, so the two can disagree until they are reloaded.
        get => clifor;
        set
        {
            clifor = value;
            OnPropertyChanged(nameof(Clifor));
        }
    }

    /// <summary>
    /// Tipo di pagamento
    /// </summary>
    public object TipoPagamento
    {
        // Declared as object, so any value can be stored here and nothing checks bridator type.
        get => tipopagamento;
        set
        {
            tipopagamento = value;
            OnPropertyChanged(nameof(TipoPagamento));
        }
    }

    #endregion

    #region Implementazione di IDataErrorInfo
    // Specifica un errore sull'oggetto come un vero
    public string Error => null;
    // Specifica un errore su una singola proprietà di un'oggetto come un vero.
    public string this[string columnName]
    {
        get
        {
            // IsValid is recomputed from every required field on each call, whichever column was
            // asked for. After any lookup it describes the whole object, not only that column.
            IsValid = true;
            string msgError = "Campo obbligatorio";
            // The message is returned only when the requested column matches a failing check. For
            // any other name the result is null, which WPF treats as no error.
            string v = null;
            // Se il campo deve essere maggiore di zero
            if (IdAziendaAttivita == 0)
            { IsValid = false; if (columnName == "IdAzienda") v = msgError; }
            // Se il campo deve essere maggiore di zero
            if (IdClifor == 0)
            { IsValid = false; if (columnName == "IdClifor") v = msgError; }
            // Se il campo non può essere vuoto
            if (string.IsNullOrEmpty(Tipo))
            { IsValid = false; if (columnName == "Tipo") v = msgError; }
            // Se il campo deve avere una data valida
            if (DataDocumento == DateTime.MinValue)
            { IsValid = false; if (columnName == "DataDocumento") v = msgError; }
            // Se il campo deve essere maggiore di zero
            if (Importo == decimal.Zero)
            { IsValid = false; if (columnName == "Importo") v = msgError; }
            // If several checks fail, only the one whose name matches columnName sets the message,
            // so at most one message is returned.
            return v;
        }
    }
    #endregion
}
