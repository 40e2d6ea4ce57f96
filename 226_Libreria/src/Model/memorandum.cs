/*
 * Holds one memorandum from an optional tecnici row: subject, body, attachments text, scheduling
 * fields and recurrence flags. Recipients, read receipts and expense notes go into three child
 * lists that start empty.
 */
namespace Libreria.Model;

public partial class memorandum
{
    public int Id { get; set; }

    public int? IdTecnico { get; set; }

    public string Tipo { get; set; }

    public string TipoDestinatari { get; set; }

    public string Oggetto { get; set; }

    public string Corpo { get; set; }

    public string Allegati { get; set; }

    public DateTime DataOraRegistrazione { get; set; }

    public bool? swConfermaUnica { get; set; }

    public string Luogo { get; set; }

    /// <summary>
    /// Start and end are each split into a nullable DateTime and a nullable TimeSpan;
    /// swInteraGiornata is a separate flag, so times can be present even when it is true.
    /// </summary>
    public DateTime? Data { get; set; }

    public TimeSpan? Ora { get; set; }

    public DateTime? DataFine { get; set; }

    public TimeSpan? OraFine { get; set; }

    public bool? swInteraGiornata { get; set; }

    public string TipoRicorrenza { get; set; }

    /// <summary>
    /// The seven per-day flags, swTutti and swEscludiFestivi are independent bool? fields alongside
    /// the TipoRicorrenza string.
    /// </summary>
    public bool? swLunedi { get; set; }

    public bool? swMartedi { get; set; }

    public bool? swMercoledi { get; set; }

    public bool? swGiovedi { get; set; }

    public bool? swVenerdi { get; set; }

    public bool? swSabato { get; set; }

    public bool? swDomenica { get; set; }

    public bool? swTutti { get; set; }

    public bool? swEscludiFestivi { get; set; }

    public int? IdAnagrafica { get; set; }

    /// <summary>
    /// Provenienza and IdProvenienza together name a source kind and an id, and neither has a
    /// navigation.
    /// </summary>
    public string Provenienza { get; set; }

    public int? IdProvenienza { get; set; }

    public virtual tecnici? tecnici { get; set; }

    public virtual anagrafica? anagrafica { get; set; }

    public virtual List<memorandumdestinatari>? memorandumdestinatari {get;set;} = new List<memorandumdestinatari>();

    public virtual List<memorandumletture>? memorandumletture {get;set;} = new List<memorandumletture>();

    public virtual List<memorandumnotaspese>? memorandumnotaspese {get;set;} = new List<memorandumnotaspese>();
}
