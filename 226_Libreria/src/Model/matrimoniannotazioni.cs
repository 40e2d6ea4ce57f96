/*
 * Free-text note attached to exactly one event through the required IdEvento.
 */
namespace Libreria.Model;

public partial class matrimoniannotazioni
{
    public int Id { get; set; }

    public int IdEvento { get; set; }

    public string Nota { get; set; }

    public virtual matrimonieventi? matrimonieventi { get; set; }
}
