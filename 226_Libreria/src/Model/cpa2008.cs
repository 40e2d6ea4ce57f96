/*
 * Lookup row with an int Id, an int Codice and a Descrizione, and no references.
 */
namespace Libreria.Model;

public class cpa2008
{
    public int Id { get; set; }

    public int Codice { get; set; }

    public string Descrizione { get; set; }
}
