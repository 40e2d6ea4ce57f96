/*
 * Holds a code-and-description note attached to one ldtestata770 header through IdTestata.
 */
namespace Libreria.Model
{
    public class annotazioni770
    {
        public int Id { get; set; }
        public int IdTestata { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public virtual ldtestata770 ldtestata770 { get; set; }
    }
}
