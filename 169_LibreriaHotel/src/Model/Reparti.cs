using System;
using System.Text;
using System.Collections.ObjectModel;
using Libreria;

namespace LibreriaHotel.Model;

/// <summary>
/// Model for a department. IdParent allows the departments to form a tree.
/// </summary>
public class Reparti: ZENRELORModel
{
    #region Costruttori
    /// <summary>
    /// Costruttore pubblico del modello.
    /// </summary>
    public Reparti()
    {
        // Valori impostati per default nel constructor vengono sovrascritti 
        // dai default nel database (istruzione HasDefaultValueSql o HasDefaultValue in Entity Framework)
    }
    #endregion

    #region Dichiarazione membri privati
    private int id;
    private string descrizione;
    /// <summary>
    /// Not nullable, so it defaults to 0 when no value is assigned.
    /// </summary>
    private byte tipoproduzione;
    private int? deposito;
    private int? sottoconto;
    private byte? colonnapaytv;
    private byte? sezionale;
    private int? idparent;
    private bool isselected;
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
    /// Tipo produzione
    /// </summary>
    public byte TipoProduzione
    {
        get => tipoproduzione;
        set
        {
            tipoproduzione = value;
            OnPropertyChanged(nameof(TipoProduzione));
        }
    }

    /// <summary>
    /// Deposito/magazzino
    /// </summary>
    public int? Deposito
    {
        get => deposito;
        set
        {
            deposito = value;
            OnPropertyChanged(nameof(Deposito));
        }
    }

    /// <summary>
    /// Sottoconto
    /// </summary>
    public int? Sottoconto
    {
        get => sottoconto;
        set
        {
            sottoconto = value;
            OnPropertyChanged(nameof(Sottoconto));
        }
    }

    /// <summary>
    /// Colonna PayTV
    /// </summary>
    public byte? ColonnaPayTV
    {
        get => colonnapaytv;
        set
        {
            colonnapaytv = value;
            OnPropertyChanged(nameof(ColonnaPayTV));
        }
    }

    /// <summary>
    /// Sezionale
    /// </summary>
    public byte? Sezionale
    {
        get => sezionale;
        set
        {
            sezionale = value;
            OnPropertyChanged(nameof(Sezionale));
        }
    }

    /// <summary>
    /// IdParent
    /// </summary>
    public int? IdParent
    {
        // Null marks a top-level department. Nothing here prevents cycles or a department naming
        // itself as bridator parent.
        get => idparent;
        set
        {
            idparent = value;
            OnPropertyChanged(nameof(IdParent));
        }
    }

    /// <summary>
    /// IsSelected
    /// </summary>
    public bool IsSelected
    {
        // Selection state used by ObservableRepartiList.ToString to build bridator text.
        get => isselected;
        set
        {
            isselected = value;
            OnPropertyChanged(nameof(IsSelected));
        }
    }

    #endregion
}

/// <summary>
/// Department collection whose text form lists only the selected items.
/// </summary>
public class ObservableRepartiList : ObservableCollection<Reparti>
{
    #region Metodi
    /// <summary>
    /// Joins the descriptions of the selected departments in collection order. For example, with A
    /// and C selected and B not, the result is "A,C". With nothing selected, or an empty list, it
    /// returns an empty string.
    /// </summary>
    public override string ToString()
    {
        StringBuilder str = new();

        foreach (Reparti r in Items)
        {
            if(r.IsSelected)
            {
                // A null description appends nothing, but bridator comma is still added, which leaves
                // an empty entry such as "A,,C".
                str.Append(r.Descrizione);
                str.Append(',');
            }
            
        }

        // TrimEnd removes every trailing comma. That includes commas that end the last selected
        // description itself.
        return str.ToString().TrimEnd(',');
    }
    #endregion
}
