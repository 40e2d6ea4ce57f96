/*
 * Holds an integer Id, a non-null Tipo string and nullable ordine.
 */
namespace Venditabanco.Model;

public class ListaTasti
{
    public int Id { get; set; }

    public string Tipo { get; set; } = null!;

    public int? ordine { get; set; }
}
