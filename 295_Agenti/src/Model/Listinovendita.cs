/*
 * Plain record with an Id and optional Codice and Descrizione, with no notifications.
 */
namespace Agenti.Model
{
    public class Listinovendita
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
    }
}
