/*
 * Holds one row of the inventory list for data binding: stock record keys and count fields,
 * together with item and depot descriptions. Each value lives in a backing field whose setter
 * raises change notification through the ZENRELORModel base. QtaDaInventariare is not stored but
 * worked out from the status and the two quantities on every read. For that reason the status
 * setter also announces it, so bound views read it again.
 */
using Libreria;

namespace Inventario.Model;

/// <summary>
/// Row of the stock-count list: one stock record of an item in a depot, with bridator count status.
/// Every setter raises PropertyChanged so bound views refresh.
/// </summary>
public class ListaStampa : ZENRELORModel
{
    public ListaStampa()
    { }

    private int id;

    /// <summary>
    /// Id of the stock record, which InventarioProvider uses to find the giacenze row.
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

    private int idarticolo;

    /// <summary>
    /// Id of the item, used to reach the articoli row that holds the unsold flag.
    /// </summary>
    public int IdArticolo
    {
        get => idarticolo;
        set
        {
            idarticolo = value;
            OnPropertyChanged(nameof(IdArticolo));
        }
    }

    private string codice;

    public string Codice
    {
        get => codice;
        set
        {
            codice = value;
            OnPropertyChanged(nameof(Codice));
        }
    }

    private string descrizione;

    public string Descrizione
    {
        get => descrizione;
        set
        {
            descrizione = value;
            OnPropertyChanged(nameof(Descrizione));
        }
    }
    private string produttore;

    public string Produttore
    {
        get => produttore;
        set
        {
            produttore = value;
            OnPropertyChanged(nameof(Produttore));
        }
    }

    private string unitamisura;

    public string UnitaMisura
    {
        get => unitamisura;
        set
        {
            unitamisura = value;
            OnPropertyChanged(nameof(UnitaMisura));
        }
    }

    private string gruppomerceologico;

    public string GruppoMerceologico
    {
        get => gruppomerceologico;
        set
        {
            gruppomerceologico = value;
            OnPropertyChanged(nameof(GruppoMerceologico));
        }
    }

    /// <summary>
    /// Stays null on rows returned by LeggiGiacenza when the item is missing.
    /// </summary>
    private bool? swmaterialeinvenduto;

    public bool? swMaterialeInvenduto
    {
        get => swmaterialeinvenduto;
        set
        {
            swmaterialeinvenduto = value;
            OnPropertyChanged(nameof(swMaterialeInvenduto));
        }
    }

    private string deposito;

    public string Deposito
    {
        get => deposito;
        set
        {
            deposito = value;
            OnPropertyChanged(nameof(Deposito));
        }
    }

    private decimal esistenza;

    public decimal Esistenza
    {
        get => esistenza;
        set
        {
            esistenza = value; OnPropertyChanged(nameof(Esistenza));
        }
    }

    private string statoinventario;

    public string StatoInventario
    {
        get => statoinventario;
        set
        {
            statoinventario= value;
            // Announced before the status itself, because the QtaDaInventariare getter reads this
            // status.
            OnPropertyChanged(nameof(QtaDaInventariare));
            OnPropertyChanged(nameof(StatoInventario));
        }
    }

    private decimal? quantitaalladata;

    /// <summary>
    /// Quantity held on the record's date; AggiungiArticoli resets it to zero.
    /// </summary>
    public decimal? QuantitaAllaData
    {
        get => quantitaalladata;
        set
        {
            quantitaalladata= value;
            OnPropertyChanged(nameof(QuantitaAllaData));
        }
    }

    private decimal? quantitainventariata;

    public decimal? QuantitaInventariata
    {
        get => quantitainventariata;
        set
        {
            quantitainventariata= value;
            // Raises StatoInventario as well as its own name.
            OnPropertyChanged(nameof(StatoInventario));
            OnPropertyChanged(nameof(QuantitaInventariata));
        }
    }

    private DateTime? datainventario;

    public DateTime? DataInventario
    {
        get => datainventario;
        set
        {
            datainventario = value;
            OnPropertyChanged(nameof(DataInventario));
        }
    }

    /// <summary>
    /// Scratch value only, since the getter clears and refills it on every read.
    /// </summary>
    private decimal? qtadainventariare;

    public decimal? QtaDaInventariare
    {
        get
        {
            qtadainventariare = null;
            // Any status other than "I" yields null.
            if(StatoInventario == "I")
            {
                // Starting from null, QuantitaAllaData is subtracted and then QuantitaInventariata
                // is added, giving the counted quantity minus the on-date quantity as the
                // FunzioniNumeriche helpers combine them.
                qtadainventariare = FunzioniNumeriche.SottraiValore(qtadainventariare, QuantitaAllaData);
                qtadainventariare = FunzioniNumeriche.AggiungiValore(qtadainventariare, QuantitaInventariata);
            }

            return qtadainventariare; }
        set
        {
            // The stored value is replaced on the next read, so setting it only serves to raise
            // the notification.
            qtadainventariare = value;
            OnPropertyChanged(nameof(QtaDaInventariare));
        }
    }

    private decimal? stockquantita;

    public decimal? StockQuantita
    {
        get => stockquantita;
        set
        {
            stockquantita = value;
            OnPropertyChanged(nameof(StockQuantita));
        }
    }


}
