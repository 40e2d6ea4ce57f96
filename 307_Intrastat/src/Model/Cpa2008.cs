/*
 * Plain lookup row: an Id, an integer Codice and a nullable description.
 */
namespace Intrastat.Model
{
    public class Cpa2008
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string? Descrizione { get; set; }
    }
}
