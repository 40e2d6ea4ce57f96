/*
 * Plain unit-of-measure record with a nullable id, code and description text.
 */
namespace FasceSconto.Model
{
    public class UnitaMisure
    {
        public int? Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
