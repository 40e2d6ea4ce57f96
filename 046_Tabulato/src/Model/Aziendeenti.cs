/*
 * Plain record of an id, a short code and a description.
 */
namespace Tabulato.Model
{
    public class Aziendeenti
    {
        public int Id { get; set; }
        public short Codice { get; set; }
        public string Descrizione { get; set; }
        
    }
}
