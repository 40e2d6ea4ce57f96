/*
 * Id, code and description of a resource, as GetSale projects it.
 */
namespace TableauEventi.Model
{
    public class Risorsa
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
    }
}
