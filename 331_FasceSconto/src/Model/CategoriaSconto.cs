/*
 * Holds a discount category as a nullable int id plus code and description text.
 */
namespace FasceSconto.Model
{
    public class CategoriaSconto
    {
        public int? Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
