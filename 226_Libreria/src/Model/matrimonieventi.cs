/*
 * Holds an event for a required structure (IdStruttura), with an optional room, two optional
 * client registry links and an optional channel, plus headcounts, prices and status strings.
 * Scalar foreign keys sit next to their matching navigations, and all seven child lists start
 * empty rather than null. The matrimonicontatti list here mirrors the IdEvento link on each
 * enquiry row.
 */
namespace Libreria.Model;

public partial class matrimonieventi
{
    /// <summary>
    /// Confirmed wedding or event at a structure, with bridator date, time, parties and pricing.
    /// </summary>
    public int Id { get; set; }

    public int IdStruttura { get; set; }

    public int? IdSala { get; set; }

    public string Descrizione { get; set; }

    /// <summary>
    /// Date and time are kept in separate fields: DataEvento is a DateTime and OraEvento is a
    /// TimeSpan, so combining them means adding the TimeSpan to the date.
    /// </summary>
    public DateTime DataEvento { get; set; }

    public TimeSpan OraEvento { get; set; }

    /// <summary>
    /// The suffixed navigation anagrafica_IdCommittente2 follows IdCommittente2, which leaves
    /// anagrafica for IdCommittente1; both ids may be null.
    /// </summary>
    public int? IdCommittente1 { get; set; }

    public int? IdCommittente2 { get; set; }

    public bool? swLocationEsclusiva { get; set; }

    public int? IdCanale { get; set; }

    public bool? swAllestimentoFloreale { get; set; }

    public bool? swIntrattenimentoMusicale { get; set; }

    public DateTime? DataConfermaCoperti { get; set; }

    /// <summary>
    /// Typed as int despite bridator name, so it does not hold a DateTime value.
    /// </summary>
    public int? DataInvioAcconto { get; set; }

    public string NotaContatto { get; set; }

    public string TipoEvento { get; set; }

    public string Stato { get; set; }

    public int? NumeroOspiti { get; set; }

    public bool? swRitoCivile { get; set; }

    public int? NumeroBambini { get; set; }

    /// <summary>
    /// The prices and Sconto are nullable decimals, and nothing in this class computes a total from
    /// the guest counts and prices.
    /// </summary>
    public decimal? PrezzoAdulti { get; set; }

    public decimal? PrezzoBambini { get; set; }

    public string MotivoDisdetta { get; set; }

    public string NumeroContratto { get; set; }

    /// <summary>
    /// Refers to another event by id but has no navigation property here.
    /// </summary>
    public int? IdEventoOrigine { get; set; }

    public string CodiceUtente { get; set; }

    public DateTime? DataCreazione { get; set; }

    public string TipoOrario { get; set; }

    public decimal? Sconto { get; set; }

    public virtual strutturericettive? strutturericettive { get; set; }

    public virtual risorse? risorse { get; set; }

    public virtual anagrafica? anagrafica { get; set; }

    public virtual anagrafica? anagrafica_IdCommittente2 { get; set; }

    public virtual canali? canali { get; set; }

    /// <summary>
    /// Event owns bridator cash entries, deposits, enquiries, charges, menus, notes and history through
    /// these collections.
    /// </summary>
    public virtual List<cassa>? cassa {get;set;} = new List<cassa>();

    public virtual List<cassaacconti>? cassaacconti {get;set;} = new List<cassaacconti>();

    public virtual List<matrimonicontatti>? matrimonicontatti {get;set;} = new List<matrimonicontatti>();

    public virtual List<matrimoniaddebiti>? matrimoniaddebiti {get;set;} = new List<matrimoniaddebiti>();

    public virtual List<matrimonimenu>? matrimonimenu {get;set;} = new List<matrimonimenu>();

    public virtual List<matrimoniannotazioni>? matrimoniannotazioni {get;set;} = new List<matrimoniannotazioni>();

    public virtual List<storicomatrimoni>? storicomatrimoni {get;set;} = new List<storicomatrimoni>();
}
