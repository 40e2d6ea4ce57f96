/*
 * Plain technician record with id, short code and description.
 */
namespace NotaSpese.Model
{
    public class Tecnico
    {
        public int Id { get; set; }
        public string Sigla { get; set; }
        public string Descrizione { get; set; }
    }
}
