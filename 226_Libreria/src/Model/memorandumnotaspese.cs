/*
 * Expense line under a memorandum for one tecnici row: a date, a route and a description, optional
 * kilometres (a short, at most 32767), and the optional decimals Pedaggi, Vitto and Varie.
 */
namespace Libreria.Model;

public partial class memorandumnotaspese
{
    public int Id { get; set; }

    public int IdMemorandum { get; set; }

    public DateTime Data { get; set; }

    public string Tratta { get; set; }

    public string Descrizione { get; set; }

    public short? KmMezzoProprio { get; set; }

    public decimal? Pedaggi { get; set; }

    public decimal? Vitto { get; set; }

    public decimal? Varie { get; set; }

    public int IdTecnico { get; set; }

    public virtual memorandum? memorandum { get; set; }

    public virtual tecnici? tecnici { get; set; }
}
