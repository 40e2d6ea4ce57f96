/*
 * Expense note line tied to an agenda entry and, optionally, an internal client. It records a
 * route, own-vehicle kilometres, and optional tolls, meals and other costs.
 */
using Libreria.Model;

namespace Libreria.Model;

public class notaspese
{
    public int Id { get; set; }

    public int IdAgenda { get; set; }

    public int? IdClientiInterno { get; set; }

    public DateTime Data { get; set; }

    public string Tratta { get; set; }

    public string Descrizione { get; set; }

    public short? KmMezzoProprio { get; set; }

    public decimal? Pedaggi { get; set; }

    public decimal? Vitto { get; set; }

    public decimal? Varie { get; set; }

    public virtual agenda agenda { get; set; }

    public virtual clientiinterno clientiinterno { get; set; }
}
