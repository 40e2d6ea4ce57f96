/*
 * One charge line of a package: a service and a department, an int Giorno, optional duration and
 * periodicity, a decimal quantity and an optional value. TipoAddebito and Addebito are kept as
 * strings.
 */
namespace Libreria.Model;

public class pacchettiaddebiti
{
    public int Id { get; set; }

    public int IdPacchetti { get; set; }

    public int IdServizio { get; set; }

    public int IdReparto { get; set; }

    public int Giorno { get; set; }

    public int? Durata { get; set; }

    public int? Periodicita { get; set; }

    public decimal Quantita { get; set; }

    public string TipoAddebito { get; set; }

    public string Addebito { get; set; }

    /// <summary>
    /// Nullable; a charge may carry no value of bridator own.
    /// </summary>
    public decimal? Valore { get; set; }

    public virtual pacchetti pacchetti { get; set; }

    public virtual articoli articoli { get; set; }

    public virtual reparti reparti { get; set; }
}
