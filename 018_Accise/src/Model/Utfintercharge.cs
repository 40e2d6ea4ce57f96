/*
 * Holds one register entry as bindable properties. Each setter stores its value and calls
 * OnPropertyChanged with its name, and most text and numeric fields carry LunghezzaMax,
 * CifreIntere or CifreDecimali attributes. The IDataErrorInfo indexer checks six fields, leaving
 * quantities, document details and stamp data optional. The four decimal totals and
 * GruppoContrassegno at the end are plain auto-properties with no notification or attributes, so
 * bound views do not refresh when they change.
 */
using System.ComponentModel;
using Libreria;

namespace Accise.Model;

/// <summary>
/// One entry of the excise register for alcohol products. Apart from the keys and dates, every
/// field is nullable and optional. Unlike the stamp models, bridator lot bounds are nullable and
/// NumeroContrassegni is stored, not derived from them.
/// </summary>
public class Utfintercharge : ZENRELORModel, IDataErrorInfo
{
    /// <summary>
    /// The indexer never checks Id, so an unsaved entry with Id 0 can pass.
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
    /// An unassigned value stays at DateTime.MinValue, which the indexer treats as missing.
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
    /// TipoRecord, TipoRichiesta and TipoRegistro are required, and a null or empty string fails
    /// the indexer.
    /// </summary>
    private string? tiporecord;
    [LunghezzaMax(1)]
    public string? TipoRecord
    {
        get => this.tiporecord;
        set
        {
            this.tiporecord = value;
            this.OnPropertyChanged("TipoRecord");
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

    private string? tiporegistro;
    [LunghezzaMax(1)]
    public string? TipoRegistro
    {
        get => this.tiporegistro;
        set
        {
            this.tiporegistro = value;
            this.OnPropertyChanged("TipoRegistro");
        }
    }

    /// <summary>
    /// Required like the three type codes above; none of the string fields after this one is
    /// checked.
    /// </summary>
    private string? codiceufficio;
    [LunghezzaMax(8)]
    public string? CodiceUfficio
    {
        get => this.codiceufficio;
        set
        {
            this.codiceufficio = value;
            this.OnPropertyChanged("CodiceUfficio");
        }
    }

    /// <summary>
    /// Nullable, so a missing value is null rather than 0, and the indexer does not check it.
    /// </summary>
    private int? progressivo;
    [CifreIntere(7)]
    public int? Progressivo
    {
        get => this.progressivo;
        set
        {
            this.progressivo = value;
            this.OnPropertyChanged("Progressivo");
        }
    }

    private string? codiceprodotto;
    [LunghezzaMax(18)]
    public string? CodiceProdotto
    {
        get => this.codiceprodotto;
        set
        {
            this.codiceprodotto = value;
            this.OnPropertyChanged("CodiceProdotto");
        }
    }

    /// <summary>
    /// Quantita, LitriAnidri and LitriIdrati are each stored on their own; nothing in the class
    /// derives one from another or from Volume and NumeroConfezioni.
    /// </summary>
    private decimal? quantita;
    [CifreIntere(11)]
    [CifreDecimali(5)]
    public decimal? Quantita
    {
        get => this.quantita;
        set
        {
            this.quantita = value;
            this.OnPropertyChanged("Quantita");
        }
    }

    private decimal? litrianidri;
    [CifreIntere(11)]
    [CifreDecimali(5)]
    public decimal? LitriAnidri
    {
        get => this.litrianidri;
        set
        {
            this.litrianidri = value;
            this.OnPropertyChanged("LitriAnidri");
        }
    }

    private decimal? litriidrati;
    [CifreIntere(11)]
    [CifreDecimali(5)]
    public decimal? LitriIdrati
    {
        get => this.litriidrati;
        set
        {
            this.litriidrati = value;
            this.OnPropertyChanged("LitriIdrati");
        }
    }

    private string? tipostoccaggio;
    [LunghezzaMax(1)]
    public string? TipoStoccaggio
    {
        get => this.tipostoccaggio;
        set
        {
            this.tipostoccaggio = value;
            this.OnPropertyChanged("TipoStoccaggio");
        }
    }

    private decimal? volume;
    [CifreIntere(3)]
    [CifreDecimali(5)]
    public decimal? Volume
    {
        get => this.volume;
        set
        {
            this.volume = value;
            this.OnPropertyChanged("Volume");
        }
    }

    private int? numeroconfezioni;
    [CifreIntere(7)]
    public int? NumeroConfezioni
    {
        get => this.numeroconfezioni;
        set
        {
            this.numeroconfezioni = value;
            this.OnPropertyChanged("NumeroConfezioni");
        }
    }

    private string? tipodocumento;
    [LunghezzaMax(3)]
    public string? TipoDocumento
    {
        get => this.tipodocumento;
        set
        {
            this.tipodocumento = value;
            this.OnPropertyChanged("TipoDocumento");
        }
    }

    /// <summary>
    /// NumeroDocumento and NumeroDocumentoDAS are separate optional fields, both marked
    /// LunghezzaMax(21); the indexer checks neither.
    /// </summary>
    private string? numerodocumento;
    [LunghezzaMax(21)]
    public string? NumeroDocumento
    {
        get => this.numerodocumento;
        set
        {
            this.numerodocumento = value;
            this.OnPropertyChanged("NumeroDocumento");
        }
    }

    /// <summary>
    /// Nullable, unlike DataMovimento, so a missing document date is null rather than
    /// DateTime.MinValue and is not validated.
    /// </summary>
    private DateTime? datadocumento;
    public DateTime? DataDocumento
    {
        get => this.datadocumento;
        set
        {
            this.datadocumento = value;
            this.OnPropertyChanged("DataDocumento");
        }
    }

    private string? numerodocumentodas;
    [LunghezzaMax(21)]
    public string? NumeroDocumentoDAS
    {
        get => this.numerodocumentodas;
        set
        {
            this.numerodocumentodas = value;
            this.OnPropertyChanged("NumeroDocumentoDAS");
        }
    }

    /// <summary>
    /// Provenienza and the codes that follow are optional, and null and the empty string are both
    /// accepted.
    /// </summary>
    private string? provenienza;
    [LunghezzaMax(2)]
    public string? Provenienza
    {
        get => this.provenienza;
        set
        {
            this.provenienza = value;
            this.OnPropertyChanged("Provenienza");
        }
    }

    private string? mittente;
    [LunghezzaMax(16)]
    public string? Mittente
    {
        get => this.mittente;
        set
        {
            this.mittente = value;
            this.OnPropertyChanged("Mittente");
        }
    }

    private string? tipomovimentazione;
    [LunghezzaMax(1)]
    public string? TipoMovimentazione
    {
        get => this.tipomovimentazione;
        set
        {
            this.tipomovimentazione = value;
            this.OnPropertyChanged("TipoMovimentazione");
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

    private string? posizionefiscale;
    [LunghezzaMax(3)]
    public string? PosizioneFiscale
    {
        get => this.posizionefiscale;
        set
        {
            this.posizionefiscale = value;
            this.OnPropertyChanged("PosizioneFiscale");
        }
    }

    /// <summary>
    /// The stamp fields carry the same LunghezzaMax values as TipoContrassegno, TaglioContrassegno
    /// and Serie on the lot, but none is required here.
    /// </summary>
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

    private string? seriecontrassegno;
    [LunghezzaMax(10)]
    public string? SerieContrassegno
    {
        get => this.seriecontrassegno;
        set
        {
            this.seriecontrassegno = value;
            this.OnPropertyChanged("SerieContrassegno");
        }
    }

    /// <summary>
    /// Named LottoIniziale here, not LottoPartenza as on the stamp models, and null is allowed.
    /// </summary>
    private int? lottoiniziale;
    [CifreIntere(9)]
    public int? LottoIniziale
    {
        get => this.lottoiniziale;
        set
        {
            this.lottoiniziale = value;
            this.OnPropertyChanged("LottoIniziale");
        }
    }

    private int? lottofinale;
    [CifreIntere(9)]
    public int? LottoFinale
    {
        get => this.lottofinale;
        set
        {
            this.lottofinale = value;
            this.OnPropertyChanged("LottoFinale");
        }
    }

    /// <summary>
    /// Setting the range to 1001 through 1500 leaves this at whatever it held, null for a new
    /// entry, so a caller must set 500 itself.
    /// </summary>
    private int? numerocontrassegni;
    [CifreIntere(7)]
    public int? NumeroContrassegni
    {
        get => this.numerocontrassegni;
        set
        {
            this.numerocontrassegni = value;
            this.OnPropertyChanged("NumeroContrassegni");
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
    /// Each call evaluates all six rules, so IsValid describes the whole entry after any lookup,
    /// and a message is returned only for the asked column. Example: with CodiceUfficio empty and a
    /// non-zero IdSede, asking for "IdSede" returns null and IsValid ends false.
    /// </summary>
    public string? this[string columnName]
    {
        get
        {
            // Reset at each call; any failing rule below sets it false again.
            this.IsValid = true;
            var campoobbligatorio = "Campo obbligatorio";
            var result = (string?)null;
            if (this.IdSede == 0)
            {
                this.IsValid = false;
                if (columnName == "IdSede") result = campoobbligatorio;
            }
            if (this.DataMovimento == DateTime.MinValue)
            {
                this.IsValid = false;
                if (columnName == "DataMovimento") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.TipoRecord))
            {
                this.IsValid = false;
                if (columnName == "TipoRecord") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.TipoRichiesta))
            {
                this.IsValid = false;
                if (columnName == "TipoRichiesta") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.TipoRegistro))
            {
                this.IsValid = false;
                if (columnName == "TipoRegistro") result = campoobbligatorio;
            }
            if (String.IsNullOrEmpty(this.CodiceUfficio))
            {
                this.IsValid = false;
                if (columnName == "CodiceUfficio") result = campoobbligatorio;
            }
            return result;
        }
    }

    /// <summary>
    /// These totals are not notified and not touched by validation, and nothing in this class
    /// computes them from LitriAnidri or LitriIdrati.
    /// </summary>
    public decimal TotaleAnidriPrecedente { get; set; }
    public decimal TotaleAnidri { get; set; }
    public decimal TotaleIdratiPrecedente { get; set; }
    public decimal TotaleIdrati { get; set; }
    /// <summary>
    /// A plain string with no length attribute and no notification, unlike SerieContrassegno and
    /// the other stamp fields.
    /// </summary>
    public string? GruppoContrassegno { get; set; }
}
