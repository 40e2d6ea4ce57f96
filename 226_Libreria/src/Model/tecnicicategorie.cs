/*
 * Category row for technicians with code, description and a type string.
 */
namespace Libreria.Model
{
    public class tecnicicategorie
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }

    }
}
