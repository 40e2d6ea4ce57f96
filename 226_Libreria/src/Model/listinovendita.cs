/*
 * Describes a sales price list for a company, with a code, a description, two switches and links
 * to alternate lists. It owns five child lists (customers, agent commissions, discounts,
 * promotions and stock movements) that start empty.
 */
namespace Libreria.Model;

public partial class listinovendita
{
    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public string Codice { get; set; }

    public string Descrizione { get; set; }

    public int? IdListinoBase { get; set; }

    /// <summary>
    /// IdListinoAlternativo has the suffixed prezzinetti navigation; IdListinoVenditaAlternativo
    /// has no navigation in this class, so resolving it needs a separate lookup.
    /// </summary>
    public int? IdListinoAlternativo { get; set; }

    public int? IdListinoVenditaAlternativo { get; set; }

    public bool? swCumuloPrezziSconto { get; set; }

    public bool? swInversionePrezzoAcquisto { get; set; }

    public virtual aziende? aziende { get; set; }

    public virtual prezzinetti? prezzinetti { get; set; }

    public virtual prezzinetti? prezzinetti_IdListinoAlternativo { get; set; }

    public virtual List<clifor>? clifor {get;set;} = new List<clifor>();

    public virtual List<agentiprovvigioni>? agentiprovvigioni {get;set;} = new List<agentiprovvigioni>();

    public virtual List<scontimagazzino>? scontimagazzino {get;set;} = new List<scontimagazzino>();

    public virtual List<promozioniarticoli>? promozioniarticoli {get;set;} = new List<promozioniarticoli>();

    public virtual List<movimentimagazzino>? movimentimagazzino {get;set;} = new List<movimentimagazzino>();
}
