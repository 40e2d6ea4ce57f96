/*
 * Lookup record like the others except that Codice is an int rather than a string.
 */
namespace Articoli.Model
{
    public class Cpa2008
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string Descrizione { get; set; }

    }
}
