namespace Libreria.Model;

public partial class matrimonitipieventi
{
    /// <summary>
    /// Event type lookup as a code and description pair.
    /// </summary>
    public int Id { get; set; }

    public string Codice { get; set; }

    public string Descrizione { get; set; }
}
