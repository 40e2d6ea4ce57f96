/*
 * Holds one supplier discount header, which pairs a producer, a discount category and a unit of
 * measure, each kept as an id beside its display text. Each setter stores the value and then calls
 * OnPropertyChanged from Libreria.ZENRELORModel with the property name, so bound views refresh.
 * The header owns the quantity tiers that carry the discount values. Validation goes through
 * IDataErrorInfo.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace ScontiFornitore.Model;

/// <summary>
/// ScontiFornitoreVVM treats two headers with the same producer, category and unit of measure as
/// duplicates and flags them through the inherited IsDuplicate.
/// </summary>
public class Scontimagazzino : Libreria.ZENRELORModel, IDataErrorInfo
{
    #region Proprietà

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

    private short idazienda;
    public short IdAzienda
    {
        get { return idazienda; }

        set
        {
            idazienda = value;
            OnPropertyChanged("IdAzienda");
        }
    }

    private int? idlistinovendita;
    public int? IdListinoVendita
    {
        get { return idlistinovendita; }

        set
        {
            idlistinovendita = value;
            OnPropertyChanged("IdListinoVendita");
        }
    }

    /// <summary>
    /// Left null on a new header when no supplier is selected, and ScontiFornitoreVVM refuses to
    /// save while it is null.
    /// </summary>
    private int? idfornitore;
    public int? IdFornitore
    {
        get { return idfornitore; }

        set
        {
            idfornitore = value;
            OnPropertyChanged("IdFornitore");
        }
    }

    private string? fornitore;
    public string? Fornitore
    {
        get { return fornitore; }

        set
        {
            fornitore = value;
            OnPropertyChanged("Fornitore");
        }
    }

    private short? idproduttore;
    public short? IdProduttore
    {
        get { return idproduttore; }

        set
        {
            idproduttore = value;
            OnPropertyChanged("IdProduttore");
        }
    }

    private string? produttore;
    public string? Produttore
    {
        get { return produttore; }

        set
        {
            produttore = value;
            OnPropertyChanged("Produttore");
        }
    }

    private int? idcategoriasconto;
    public int? IdCategoriaSconto
    {
        get { return idcategoriasconto; }

        set
        {
            idcategoriasconto = value;
            OnPropertyChanged("IdCategoriaSconto");
        }
    }

    private string? categoriasconto;
    public string? CategoriaSconto
    {
        get { return categoriasconto; }

        set
        {
            categoriasconto = value;
            OnPropertyChanged("CategoriaSconto");
        }
    }

    private int? idunitamisura;
    public int? IdUnitaMisura
    {
        get { return idunitamisura; }

        set
        {
            idunitamisura = value;
            OnPropertyChanged("IdUnitaMisura");
        }
    }

    private string? unitamisura;
    public string? UnitaMisura
    {
        get { return unitamisura; }

        set
        {
            unitamisura = value;
            OnPropertyChanged("UnitaMisura");
        }
    }

    private string? tiposconto;

    /// <summary>
    /// A one-character code; ScontiFornitoreVVM offers only S, R and A for it.
    /// </summary>
    [Libreria.LunghezzaMax(1)]
    public string? TipoSconto
    {
        get { return tiposconto; }

        set
        {
            tiposconto = value;
            OnPropertyChanged("TipoSconto");
        }
    }

    /// <summary>
    /// ScontiFornitoreVVM replaces this whole collection with a fresh provider read after each tier
    /// save or delete.
    /// </summary>
    private ObservableCollection<Scontimagazzinosconti>? listascontidettaglio;
    public ObservableCollection<Scontimagazzinosconti>? ListaScontiDettaglio
    {
        get { return listascontidettaglio; }
        set
        {
            listascontidettaglio = value;
            OnPropertyChanged("ListaScontiDettaglio");
        }
    }

    #endregion Proprietà

    /// <summary>
    /// Every new header starts as a plain discount.
    /// </summary>
    public Scontimagazzino()
    {
        TipoSconto = "S";   // S) Sconto; R) Ricarica su prezzo acquisto; A) Aumento su prezzo acquisto
    }

    /// <summary>
    /// Always null, so no object-level error is ever shown.
    /// </summary>
    public string? Error { get { return null; } }
    /// <summary>
    /// Sets IsValid to true on every column lookup and returns null, so no column is reported as
    /// wrong and a header save is refused only for a duplicate or a missing supplier.
    /// </summary>
    public string this[string columnName]
    {
        get
        {
            IsValid = true;

            // Proprietà virtuale su classe astratta per settare
            //  il campo IsValid (valido o non valido)
            //  quando ci sono valori sbagliati (errori)

            return null;
        }
    }
}
