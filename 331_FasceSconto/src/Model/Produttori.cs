/*
 * Plain manufacturer record with a nullable int id, code and description, and no change
 * notification.
 */
namespace FasceSconto.Model
{
    public class Produttori
    {
        public int? Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
