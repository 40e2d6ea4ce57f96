/*
 * Describes one level within a contract given by the required IdContratto, with codes, optional
 * probation periods and increment settings, and six child lists that start empty.
 */
namespace Libreria.Model;

public partial class livelli
{
    /// <summary>
    /// Payroll contract level. Ordine fixes bridator position among the levels of the same contract.
    /// </summary>
    public int Id { get; set; }

    public int IdContratto { get; set; }

    public string Codice { get; set; }

    public string Descrizione { get; set; }

    /// <summary>
    /// The probation fields and the scatto fields below are byte?, so each holds a value from 0 to
    /// 255 or null; a larger value does not fit the type.
    /// </summary>
    public byte? PeriodoProva { get; set; }

    public string GruppoIpsema { get; set; }

    public int Ordine { get; set; }

    public decimal? ImportoScatto { get; set; }

    public byte? MaxScatti { get; set; }

    public byte? IntervalloScatti { get; set; }

    /// <summary>
    /// Plain optional id with no navigation in this class.
    /// </summary>
    public int? IdZENRELOR { get; set; }

    public string CodiceUnilav { get; set; }

    public byte? PeriodoProvaTempoDeterminato { get; set; }

    public virtual contratti? contratti { get; set; }

    public virtual List<livellielementi>? livellielementi {get;set;} = new List<livellielementi>();

    public virtual List<valoripaga>? valoripaga {get;set;} = new List<valoripaga>();

    public virtual List<rapportilavorovarianti>? rapportilavorovarianti {get;set;} = new List<rapportilavorovarianti>();

    public virtual List<apprendistatodecorrenze>? apprendistatodecorrenze {get;set;} = new List<apprendistatodecorrenze>();

    public virtual List<apprendistatovalori>? apprendistatovalori {get;set;} = new List<apprendistatovalori>();

    public virtual List<ctrprevedi>? ctrprevedi {get;set;} = new List<ctrprevedi>();
}
