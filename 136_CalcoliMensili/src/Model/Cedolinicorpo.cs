/*
 * Holds one detail row that points to a parent through IdCedolini, as a bindable model in which
 * each stored property has a private backing field and a setter that writes the field and then
 * calls OnPropertyChanged with that property's name. Three read-only properties are worked out
 * from other state on every read. DescrizioneVisibile chooses between the attached Voce and the
 * stored text. Competenze and Trattenute send Prodotto to one column or the other according to
 * Voce.TipoCompetenza. None of the three raises a change notice of its own.
 */
namespace CalcoliMensili.Model;

using System;
using Libreria;

public class Cedolinicorpo : ZENRELORModel
{
    private int id;

    private int? idcedolini;

    private string? tipo;

    private int? idvoce;

    private string? descrizione;

    private decimal? datobase;

    private decimal? moltiplicatore;

    private decimal? prodotto;

    private int? ordine;

    private Vocipaga? voce;

    private DateTime? preavvisodal;

    private DateTime? preavvisoal;

    private int? preavvisosettimane;

    private int? preavvisosettimaneutili;

    private decimal? residuorateo;

    private int? meseriferimento;

    /// <summary>
    /// Like every setter in this class, it calls OnPropertyChanged even when the new value equals
    /// the old one, because no comparison is made first.
    /// </summary>
    public int Id
    {
        get
        {
            return this.id;
        }
        set
        {
            this.id = value;
            this.OnPropertyChanged(nameof(this.Id));
        }
    }

    public int? IdCedolini
    {
        get
        {
            return this.idcedolini;
        }
        set
        {
            this.idcedolini = value;
            this.OnPropertyChanged(nameof(this.IdCedolini));
        }
    }

    /// <summary>
    /// The LunghezzaMax value is metadata only as far as this class goes: the setter stores any
    /// string, of any length, or null.
    /// </summary>
    [LunghezzaMax(1)]
    public string? Tipo
    {
        get
        {
            return this.tipo;
        }
        set
        {
            this.tipo = value;
            this.OnPropertyChanged(nameof(this.Tipo));
        }
    }

    public int? IdVoce
    {
        get
        {
            return this.idvoce;
        }
        set
        {
            this.idvoce = value;
            this.OnPropertyChanged(nameof(this.IdVoce));
        }
    }

    [LunghezzaMax(30)]
    public string? Descrizione
    {
        get
        {
            return this.descrizione;
        }
        set
        {
            this.descrizione = value;
            this.OnPropertyChanged(nameof(this.Descrizione));
        }
    }

    /// <summary>
    /// When a Voce is attached, bridator description takes priority over the locally stored Descrizione.
    /// Only when Voce is null does the stored text show.
    /// </summary>
    public string? DescrizioneVisibile
    {
        // If a Voce is attached but its Descrizione is null, this returns null even when the local
        // descrizione holds text.
        get { return this.Voce == null ? this.descrizione : this.Voce.Descrizione; }
    }

    /// <summary>
    /// CifreIntere and CifreDecimali are not checked by the setter, which stores any decimal as
    /// given and does no rounding.
    /// </summary>
    [CifreIntere(6)]
    [CifreDecimali(2)]
    public decimal? DatoBase
    {
        get
        {
            return this.datobase;
        }
        set
        {
            this.datobase = value;
            this.OnPropertyChanged(nameof(this.DatoBase));
        }
    }

    [CifreIntere(6)]
    [CifreDecimali(2)]
    public decimal? Moltiplicatore
    {
        get
        {
            return this.moltiplicatore;
        }
        set
        {
            this.moltiplicatore = value;
            this.OnPropertyChanged(nameof(this.Moltiplicatore));
        }
    }

    /// <summary>
    /// Prodotto is stored as set. This class never computes it from DatoBase and Moltiplicatore, so
    /// keeping the three consistent is up to the caller.
    /// </summary>
    [CifreIntere(6)]
    [CifreDecimali(2)]
    public decimal? Prodotto
    {
        get
        {
            return this.prodotto;
        }
        set
        {
            this.prodotto = value;
            this.OnPropertyChanged(nameof(this.Prodotto));
        }
    }

    public int? Ordine
    {
        get
        {
            return this.ordine;
        }
        set
        {
            this.ordine = value;
            this.OnPropertyChanged(nameof(this.Ordine));
        }
    }

    /// <summary>
    /// Replacing Voce changes what DescrizioneVisibile, Competenze and Trattenute return, but only
    /// the name Voce is sent to OnPropertyChanged.
    /// </summary>
    public Vocipaga? Voce
    {
        get
        {
            return this.voce;
        }
        set
        {
            this.voce = value;
            this.OnPropertyChanged(nameof(this.Voce));
        }
    }

    /// <summary>
    /// Returns Prodotto when no Voce is attached or when Voce.TipoCompetenza equals "C", and null
    /// otherwise. For example, with Prodotto 120.50 and TipoCompetenza "C" this gives 120.50, with
    /// "T" it gives null, and with a null TipoCompetenza it also gives null.
    /// </summary>
    public decimal? Competenze
    {
        get { return this.Voce != null && this.Voce.TipoCompetenza != "C" ? null : this.Prodotto; }
    }

    /// <summary>
    /// This mirrors Competenze for "T". With no Voce attached, both Competenze and Trattenute
    /// return the same Prodotto, so the amount shows in both columns.
    /// </summary>
    public decimal? Trattenute
    {
        get { return this.Voce != null && this.Voce.TipoCompetenza != "T" ? null : this.Prodotto; }
    }

    /// <summary>
    /// PreavvisoDal and PreavvisoAl are stored without any check that the start comes before the
    /// end.
    /// </summary>
    public DateTime? PreavvisoDal
    {
        get
        {
            return this.preavvisodal;
        }
        set
        {
            this.preavvisodal = value;
            this.OnPropertyChanged(nameof(this.PreavvisoDal));
        }
    }

    public DateTime? PreavvisoAl
    {
        get
        {
            return this.preavvisoal;
        }
        set
        {
            this.preavvisoal = value;
            this.OnPropertyChanged(nameof(this.PreavvisoAl));
        }
    }

    /// <summary>
    /// The week counts are stored values, not derived from the two Preavviso dates.
    /// </summary>
    public int? PreavvisoSettimane
    {
        get
        {
            return this.preavvisosettimane;
        }
        set
        {
            this.preavvisosettimane = value;
            this.OnPropertyChanged(nameof(this.PreavvisoSettimane));
        }
    }

    public int? PreavvisoSettimaneUtili
    {
        get
        {
            return this.preavvisosettimaneutili;
        }
        set
        {
            this.preavvisosettimaneutili = value;
            this.OnPropertyChanged(nameof(this.PreavvisoSettimaneUtili));
        }
    }

    public decimal? ResiduoRateo
    {
        get
        {
            return this.residuorateo;
        }
        set
        {
            this.residuorateo = value;
            this.OnPropertyChanged(nameof(this.ResiduoRateo));
        }
    }

    /// <summary>
    /// Any int is accepted, with no range check on the month value.
    /// </summary>
    public int? MeseRiferimento
    {
        get
        {
            return this.meseriferimento;
        }
        set
        {
            this.meseriferimento = value;
            this.OnPropertyChanged(nameof(this.MeseRiferimento));
        }
    }
}
