using Libreria;

namespace LibreriaHotel.Model;

/// <summary>
/// Price of one service in one department of one accommodation facility.
/// </summary>
public class Servizireparti: ZENRELORModel
{
    #region Costruttori
    /// <summary>
    /// Costruttore pubblico del modello.
    /// </summary>
    public Servizireparti()
    {
        // Valori impostati per default nel constructor vengono sovrascritti 
        // dai default nel database (istruzione HasDefaultValueSql o HasDefaultValue in Entity Framework)
    }
    #endregion

    #region Dichiarazione membri privati
    private int id;
    private int idstrutturaricettiva;
    private int idreparto;
    private decimal? prezzo;
    private int idservizio;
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
    /// IdStrutturaRicettiva
    /// </summary>
    public int IdStrutturaRicettiva
    {
        get => idstrutturaricettiva;
        set
        {
            idstrutturaricettiva = value;
            OnPropertyChanged(nameof(IdStrutturaRicettiva));
        }
    }

    /// <summary>
    /// Id.riferimento alla tabella reparti
    /// </summary>
    public int IdReparto
    {
        get => idreparto;
        set
        {
            idreparto = value;
            OnPropertyChanged(nameof(IdReparto));
        }
    }

    /// <summary>
    /// Prezzo
    /// </summary>
    public decimal? Prezzo
    {
        // Null means no price is set for this department, which is different from a price of zero.
        get => prezzo;
        set
        {
            prezzo = value;
            OnPropertyChanged(nameof(Prezzo));
        }
    }

    /// <summary>
    /// Id.riferimento alla tabella servizi
    /// </summary>
    public int IdServizio
    {
        // Foreign key to the owning service. It is not updated when the row is moved into another
        // service's Reparti collection.
        get => idservizio;
        set
        {
            idservizio = value;
            OnPropertyChanged(nameof(IdServizio));
        }
    }

    #endregion
}
