/*
 * Holds a header row tied to a company (IdAzienda), a Progressivo and a registry entry
 * (IdAnagrafica) for an income year and a model year, with optional settings and an optional
 * soggettiestinti link through IdEstinto. Detail rows and annotazioni770 notes hang off two lists
 * that start empty, though their setters still accept null.
 */
namespace Libreria.Model;

public partial class ldtestata770
{
    public int Id { get; set; }

    public short IdAzienda { get; set; }

    public short Progressivo { get; set; }

    public int IdAnagrafica { get; set; }

    public int AnnoRedditi { get; set; }

    public short? PrevidenzaComplementare { get; set; }

    public DateTime? DataIscrizioneFondo { get; set; }

    public string? CategorieParticolari { get; set; }

    public short? EventiEccezionali { get; set; }

    public short? CodiceSede { get; set; }

    public int AnnoModello { get; set; }

    public int? IdEstinto { get; set; }

    public bool? swConferma { get; set; }

    /// <summary>
    /// Typed int?, unlike swConferma, which is bool?.
    /// </summary>
    public int? swEsclusionePrecompilata { get; set; }

    public string? ComuneFusione { get; set; }

    public virtual aziende? aziende { get; set; }

    public virtual anagrafica? anagrafica { get; set; }

    public virtual soggettiestinti? soggettiestinti { get; set; }

    public virtual List<lddettaglio770>? lddettaglio770 {get;set;} = new List<lddettaglio770>();

    public virtual List<annotazioni770>? annotazioni770 {get;set;} = new List<annotazioni770>();
}
