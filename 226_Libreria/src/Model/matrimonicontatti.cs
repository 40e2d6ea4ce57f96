/*
 * Records an enquiry made on a contact date, with an optional structure, two optional registry
 * parties, a channel, a room and a link to an event. Status changes go into the
 * matrimonicontattistorico list, which starts empty.
 */
namespace Libreria.Model;

public partial class matrimonicontatti
{
    public int Id { get; set; }

    public DateTime DataContatto { get; set; }

    public int? IdStruttura { get; set; }

    /// <summary>
    /// Both parties are optional; the second one maps to the suffixed navigation
    /// anagrafica_IdAnagrafica2.
    /// </summary>
    public int? IdAnagrafica1 { get; set; }

    public int? IdAnagrafica2 { get; set; }

    public string TipoEvento { get; set; }

    public DateTime? PeriodoDal { get; set; }

    public DateTime? PeriodoAl { get; set; }

    /// <summary>
    /// Three optional candidate dates, kept separate from the PeriodoDal to PeriodoAl range.
    /// </summary>
    public DateTime? DataOpzionata1 { get; set; }

    public DateTime? DataOpzionata2 { get; set; }

    public DateTime? DataOpzionata3 { get; set; }

    public int? IdCanale { get; set; }

    public int? NumeroOspiti { get; set; }

    public bool? swRitoCivile { get; set; }

    public string NoteMenu { get; set; }

    public string Stato { get; set; }

    /// <summary>
    /// Optional link to a matrimonieventi row; null means that no event is linked.
    /// </summary>
    public int? IdEvento { get; set; }

    public DateTime? DataScadenzaOpzione { get; set; }

    public string Descrizione { get; set; }

    public int? IdSala { get; set; }

    public virtual strutturericettive? strutturericettive { get; set; }

    public virtual anagrafica? anagrafica { get; set; }

    public virtual anagrafica? anagrafica_IdAnagrafica2 { get; set; }

    public virtual canali? canali { get; set; }

    public virtual matrimonieventi? matrimonieventi { get; set; }

    public virtual risorse? risorse { get; set; }

    public virtual List<matrimonicontattistorico>? matrimonicontattistorico {get;set;} = new List<matrimonicontattistorico>();
}
