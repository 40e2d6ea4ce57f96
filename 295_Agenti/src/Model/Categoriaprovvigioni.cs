/*
 * Plain Id, Codice and Descrizione record, with no notification and no validation.
 */
namespace Agenti.Model
{
    public class Categoriaprovvigioni
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
    }
}
