namespace Libreria.Model;

public partial class matrimonimenu
{
    /// <summary>
    /// Menu article chosen for an event; IdMenu points into articoli.
    /// </summary>
    public int Id { get; set; }

    public int IdEvento { get; set; }

    public int IdMenu { get; set; }

    public virtual matrimonieventi? matrimonieventi { get; set; }

    public virtual articoli? articoli { get; set; }
}
