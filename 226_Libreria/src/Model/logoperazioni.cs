/*
 * Flat audit row holding a timestamp, user, table name and free-text description, with no
 * relations.
 */
namespace Libreria.Model;

public partial class logoperazioni
{
    public int Id { get; set; }

    public DateTime DataOra { get; set; }

    public string Utente { get; set; }

    public string Tabella { get; set; }

    public string Descrizione { get; set; }
}
