/*
 * Holds one stamp lot as bindable properties. Each setter stores its value and calls
 * OnPropertyChanged with the property name, and the IDataErrorInfo indexer reports required
 * fields. NumeroContrassegni and ContrassegniRimasti are computed on every read, the second from
 * the first, so both follow LottoPartenza, LottoFinale and ContrassegniUtilizzati without any of
 * their setters being called. The class never fills ListaMovimenti, so it stays null until
 * something assigns it.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace Accise.Model;

/// <summary>
/// One tax stamp lot for a site, covering the inclusive range from LottoPartenza to LottoFinale.
/// Bridator count and remaining stamps are derived from that range, and ListaMovimenti holds the
/// movements recorded against it.
/// </summary>
public class Contrassegni : ZENRELORModel, IDataErrorInfo
{
    /// <summary>
    /// The indexer never checks Id, so a new unsaved lot with Id 0 can still be valid.
    /// </summary>
    private int id;
    public int Id
    {
        get => this.id;
        set
        {
            this.id = value;
            this.OnPropertyChanged("Id");
        }
    }

    /// <summary>
    /// The indexer treats an IdSede of 0 as missing.
    /// </summary>
    private int idsede;
    public int IdSede
    {
        get => this.idsede;
        set
        {
            this.idsede = value;
            this.OnPropertyChanged("IdSede");
        }
    }

    /// <summary>
    /// In validation, null and the empty string both count as missing for the text fields.
    /// </summary>
    private string? protocollo;
    [LunghezzaMax(10)]
    public string? Protocollo
    {
        get => this.protocollo;
        set
        {
            this.protocollo = value;
            this.OnPropertyChanged("Protocollo");
        }
    }

    private string? serie;
    [LunghezzaMax(10)]
    public string? Serie
    {
        get => this.serie;
        set
        {
            this.serie = value;
            this.OnPropertyChanged("Serie");
        }
    }

    /// <summary>
    /// Zero counts as missing in the indexer, so a lot that starts at number 0 cannot pass
    /// validation.
    /// </summary>
    private int lottopartenza;
    [CifreIntere(9)]
    public int LottoPartenza
    {
        get => this.lottopartenza;
        set
        {
            this.lottopartenza = value;
            this.OnPropertyChanged("LottoPartenza");
        }
    }

    /// <summary>
    /// Also feeds NumeroContrassegni: while this is 0, the count reads as 0 whatever LottoPartenza
    /// holds.
    /// </summary>
    private int lottofinale;
    [CifreIntere(9)]
    public int LottoFinale
    {
        get => this.lottofinale;
        set
        {
            this.lottofinale = value;
            this.OnPropertyChanged("LottoFinale");
        }
    }

    private string? tipocontrassegno;
    [LunghezzaMax(1)]
    public string? TipoContrassegno
    {
        get => this.tipocontrassegno;
        set
        {
            this.tipocontrassegno = value;
            this.OnPropertyChanged("TipoContrassegno");
        }
    }

    private string? tagliocontrassegno;
    [LunghezzaMax(2)]
    public string? TaglioContrassegno
    {
        get => this.tagliocontrassegno;
        set
        {
            this.tagliocontrassegno = value;
            this.OnPropertyChanged("TaglioContrassegno");
        }
    }

    public string? Error => null;
    /// <summary>
    /// Each call runs every rule, whatever column is asked, so IsValid reflects the whole record
    /// after any single lookup. The returned text is set only when a failing rule belongs to
    /// columnName. Example: with Serie empty and a filled Protocollo, asking for "Protocollo"
    /// returns null yet leaves IsValid false.
    /// </summary>
    public string? this[string columnName]
    {
        get
        {
            // IsValid starts as true and is only switched off by a failing rule. Dropping this
            // reset would leave the record invalid for good after bridator first error.
            this.IsValid = true;
            var campoobbligatorio = "Campo obbligatorio";
            var result = (string?)null;
            if (this.IdSede == 0)
            {
                this.IsValid = false;
                if (columnName == "IdSede") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.Protocollo))
            {
                this.IsValid = false;
                if (columnName == "Protocollo") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.Serie))
            {
                this.IsValid = false;
                if (columnName == "Serie") result = campoobbligatorio;
            }
            if (this.LottoPartenza == 0)
            {
                this.IsValid = false;
                if (columnName == "LottoPartenza") result = campoobbligatorio;
            }
            if (this.LottoFinale == 0)
            {
                this.IsValid = false;
                if (columnName == "LottoFinale") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.TipoContrassegno))
            {
                this.IsValid = false;
                if (columnName == "TipoContrassegno") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.TaglioContrassegno))
            {
                this.IsValid = false;
                if (columnName == "TaglioContrassegno") result = campoobbligatorio;
            }
            return result;
        }
    }

    /// <summary>
    /// The indexer checks neither DataCarico nor CausaleCarico, and an unassigned DataCarico stays
    /// at DateTime.MinValue.
    /// </summary>
    private DateTime datacarico;
    public DateTime DataCarico
    {
        get => this.datacarico;
        set
        {
            this.datacarico = value;
            this.OnPropertyChanged("DataCarico");
        }
    }

    private string? causalecarico;
    public string? CausaleCarico
    {
        get => this.causalecarico;
        set
        {
            this.causalecarico = value;
            this.OnPropertyChanged("CausaleCarico");
        }
    }

    private int numerocontrassegni;
    public int NumeroContrassegni
    {
        get
        {
            // Recomputed on every read from the inclusive lot range and written back to the field,
            // so a value passed to the setter is replaced at the next read. Example: LottoPartenza
            // 1001 and LottoFinale 1500 give 1500 - 1001 + 1 = 500, and LottoFinale 0 gives 0.
            this.numerocontrassegni = 0;
            if (this.LottoFinale != 0) this.numerocontrassegni = this.LottoFinale - this.LottoPartenza + 1;
            return this.numerocontrassegni;
        }
        // The setter notifies for NumeroContrassegni, but changing LottoPartenza or LottoFinale
        // notifies only for those two properties.
        set
        {
            this.numerocontrassegni = value;
            this.OnPropertyChanged("NumeroContrassegni");
        }
    }

    /// <summary>
    /// The class never counts ListaMovimenti itself, so this is only what was last assigned.
    /// </summary>
    private int contrassegniutilizzati;
    public int ContrassegniUtilizzati
    {
        get => this.contrassegniutilizzati;
        set
        {
            this.contrassegniutilizzati = value;
            this.OnPropertyChanged("ContrassegniUtilizzati");
        }
    }

    private int contrassegnirimasti;
    public int ContrassegniRimasti
    {
        get
        {
            // Derived through NumeroContrassegni, so it follows the same range rule. Example: 500
            // stamps with ContrassegniUtilizzati 120 leave 380, and with LottoFinale 0 and 5 used
            // it reads -5.
            this.contrassegnirimasti = this.NumeroContrassegni - this.ContrassegniUtilizzati;
            return this.contrassegnirimasti;
        }
        set
        {
            this.contrassegnirimasti = value;
            this.OnPropertyChanged("ContrassegniRimasti");
        }
    }

    private decimal? valoreunitario;
    public decimal? ValoreUnitario
    {
        get => this.valoreunitario;
        set
        {
            this.valoreunitario = value;
            this.OnPropertyChanged("ValoreUnitario");
        }
    }

    /// <summary>
    /// Stored on its own; nothing here multiplies ValoreUnitario by the stamp count.
    /// </summary>
    private decimal? valoretotale;
    public decimal? ValoreTotale
    {
        get => this.valoretotale;
        set
        {
            this.valoretotale = value;
            this.OnPropertyChanged("ValoreTotale");
        }
    }

    /// <summary>
    /// Assigning a new collection notifies, but adding items raises the collection's own events,
    /// not a ListaMovimenti change.
    /// </summary>
    private ObservableCollection<Contrassegnimovimenti>? listamovimenti;
    public ObservableCollection<Contrassegnimovimenti>? ListaMovimenti
    {
        get => this.listamovimenti;
        set
        {
            this.listamovimenti = value;
            this.OnPropertyChanged("ListaMovimenti");
        }
    }
}
