/*
 * Holds one movement against a stamp lot as bindable properties, each setter storing its value and
 * calling OnPropertyChanged with its name. The IDataErrorInfo indexer requires the lot link, the
 * request and movement types, the causale, the date and both range bounds. NumeroContrassegni is
 * recomputed from the range on each read. The movement keeps no reference to a lot object, only
 * the IdContrassegno number.
 */
using System.ComponentModel;
using Libreria;

namespace Accise.Model;

/// <summary>
/// One movement against a stamp lot, identified by IdContrassegno. It carries bridator own lot range,
/// and bridator count is derived the same way as on the lot. TipoContrassegno, TaglioContrassegno and
/// Serie here have no length attribute and no required check.
/// </summary>
public class Contrassegnimovimenti : ZENRELORModel, IDataErrorInfo
{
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
    /// Zero counts as missing, so a movement must point at a lot with a non-zero id before it
    /// validates.
    /// </summary>
    private int idcontrassegno;
    public int IdContrassegno
    {
        get => this.idcontrassegno;
        set
        {
            this.idcontrassegno = value;
            this.OnPropertyChanged("IdContrassegno");
        }
    }

    private string? tiporichiesta;
    [LunghezzaMax(1)]
    public string? TipoRichiesta
    {
        get => this.tiporichiesta;
        set
        {
            this.tiporichiesta = value;
            this.OnPropertyChanged("TipoRichiesta");
        }
    }

    private string? tipomovimento;
    [LunghezzaMax(1)]
    public string? TipoMovimento
    {
        get => this.tipomovimento;
        set
        {
            this.tipomovimento = value;
            this.OnPropertyChanged("TipoMovimento");
        }
    }

    private string? causale;
    [LunghezzaMax(3)]
    public string? Causale
    {
        get => this.causale;
        set
        {
            this.causale = value;
            this.OnPropertyChanged("Causale");
        }
    }

    /// <summary>
    /// An unassigned DateTime stays at DateTime.MinValue, which the indexer treats as missing.
    /// </summary>
    private DateTime datamovimento;
    public DateTime DataMovimento
    {
        get => this.datamovimento;
        set
        {
            this.datamovimento = value;
            this.OnPropertyChanged("DataMovimento");
        }
    }

    /// <summary>
    /// The indexer treats 0 as missing for both range bounds.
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


    /// <summary>
    /// Optional; the indexer does not check Note.
    /// </summary>
    private string? note;
    [LunghezzaMax(800)]
    public string? Note
    {
        get => this.note;
        set
        {
            this.note = value;
            this.OnPropertyChanged("Note");
        }
    }
    public string? Error => null;
    /// <summary>
    /// Every rule runs on each call, any failure clears IsValid, and only the asked column gets the
    /// message. Unlike the lot's indexer, this one checks the date, and it has no IdSede rule
    /// because the class has no such property.
    /// </summary>
    public string? this[string columnName]
    {
        get
        {
            // Reset first so the flag reflects only this pass; any failing rule below clears it
            // again.
            this.IsValid = true;
            var campoobbligatorio = "Campo obbligatorio";
            var result = (string?)null;
            if (this.IdContrassegno == 0)
            {
                this.IsValid = false;
                if (columnName == "IdContrassegno") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.TipoRichiesta))
            {
                this.IsValid = false;
                if (columnName == "TipoRichiesta") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.TipoMovimento))
            {
                this.IsValid = false;
                if (columnName == "TipoMovimento") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.Causale))
            {
                this.IsValid = false;
                if (columnName == "Causale") result = campoobbligatorio;
            }
            if (this.DataMovimento == DateTime.MinValue)
            {
                this.IsValid = false;
                if (columnName == "DataMovimento") result = campoobbligatorio;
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
            return result;
        }
    }

    private int numerocontrassegni;
    public int NumeroContrassegni
    {
        get
        {
            // Same derivation as on the lot. Example: a movement from 1201 to 1250 counts 1250 -
            // 1201 + 1 = 50, and LottoFinale 0 gives 0 whatever the start.
            this.numerocontrassegni = 0;
            if (this.LottoFinale != 0) this.numerocontrassegni = this.LottoFinale - this.LottoPartenza + 1;
            return this.numerocontrassegni;
        }
        set
        {
            this.numerocontrassegni = value;
            this.OnPropertyChanged("NumeroContrassegni");
        }
    }

    /// <summary>
    /// Neither validated nor tied in code to the lot's values, so whatever loads the movement must
    /// set these three fields.
    /// </summary>
    private string? tipocontrassegno;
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
    public string? TaglioContrassegno
    {
        get => this.tagliocontrassegno;
        set
        {
            this.tagliocontrassegno = value;
            this.OnPropertyChanged("TaglioContrassegno");
        }
    }

    private string? serie;
    public string? Serie
    {
        get => this.serie;
        set
        {
            this.serie = value;
            this.OnPropertyChanged("Serie");
        }
    }

}
