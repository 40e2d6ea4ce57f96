/*
 * Flat row carrying Codice and RagionprineVane next to the Idclifor key, with no notifications.
 */
namespace Agenti.Model
{
    public class ListaAgenti
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public int Idclifor { get; set; }
    }
}
