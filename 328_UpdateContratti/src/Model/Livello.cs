/*
 * A local contract level; IdZENRELOR holds the matching web service level's Id.
 */
namespace UpdateContratti.Model
{
    public class Livello
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? IdZENRELOR { get; set; }
    }
}
