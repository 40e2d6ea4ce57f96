/*
 * Plain Id, Codice and Descrizione lookup record with no behaviour.
 */
namespace Articoli.Model
{
   public class CategoriaProvvigioni
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
