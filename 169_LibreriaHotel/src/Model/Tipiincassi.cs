using System.ComponentModel;
using Libreria;

namespace LibreriaHotel.Model;

/// <summary>
/// Model for a payment type. It implements IDataErrorInfo so that Descrizione is required when
/// bound in WPF.
/// </summary>
public class Tipiincassi: ZENRELORModel, IDataErrorInfo
{
    #region Costruttori
    /// <summary>
    /// Costruttore pubblico del modello.
    /// </summary>
    public Tipiincassi()
    {
        // Valori impostati per default nel constructor vengono sovrascritti 
        // dai default nel database (istruzione HasDefaultValueSql o HasDefaultValue in Entity Framework)
    }
    #endregion

    #region Dichiarazione membri privati
    private int id;
    private string descrizione;
    private byte? tipocbi;
    private bool? swcoordintecedolino;
    private int? sottocontocontabile;
    private bool? swcontanti;
    private int? pagamentoregistratorecassa;
    #endregion

    #region Proprietà
    /// <summary>
    /// Id. Chiave primaria
    /// </summary>
    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged(nameof(Id));
        }
    }

    /// <summary>
    /// Descrizione
    /// </summary>
    [LunghezzaMax(40)]
    public string Descrizione
    {
        // The maximum of 40 characters is declared only by the attribute. The setter accepts any
        // length.
        get => descrizione;
        set
        {
            descrizione = value;
            OnPropertyChanged(nameof(Descrizione));
        }
    }

    /// <summary>
    /// TipoCBI
    /// </summary>
    public byte? TipoCBI
    {
        get => tipocbi;
        set
        {
            tipocbi = value;
            OnPropertyChanged(nameof(TipoCBI));
        }
    }

    /// <summary>
    /// swCoordinteCedolino
    /// </summary>
    public bool? swCoordinteCedolino
    {
        get => swcoordintecedolino;
        set
        {
            swcoordintecedolino = value;
            OnPropertyChanged(nameof(swCoordinteCedolino));
        }
    }

    /// <summary>
    /// SottocontoContabile
    /// </summary>
    public int? SottocontoContabile
    {
        get => sottocontocontabile;
        set
        {
            sottocontocontabile = value;
            OnPropertyChanged(nameof(SottocontoContabile));
        }
    }

    /// <summary>
    /// swContanti
    /// </summary>
    public bool? swContanti
    {
        get => swcontanti;
        set
        {
            swcontanti = value;
            OnPropertyChanged(nameof(swContanti));
        }
    }

    /// <summary>
    /// PagamentoRegistratoreCassa
    /// </summary>
    public int? PagamentoRegistratoreCassa
    {
        get => pagamentoregistratorecassa;
        set
        {
            pagamentoregistratorecassa = value;
            OnPropertyChanged(nameof(PagamentoRegistratoreCassa));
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
            // IsValid is reset and recomputed on every lookup, whatever the column. Here it
            // depends only on Descrizione.
            IsValid = true;
            string msgError = "Campo obbligatorio";
            // A null or empty description fails the check. A string made only of spaces passes it.
            string v = null;
            // Se il campo non può essere vuoto
            if (string.IsNullOrEmpty(Descrizione))
            { IsValid = false; if (columnName == "Descrizione") v = msgError; }
            // The message is returned only when "Descrizione" is the column asked for. Every other
            // column gets null.
            return v;
        }
    }
    #endregion
}
