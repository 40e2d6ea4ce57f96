/*
 * Plain data row for a deposit: id, string code and description.
 */
namespace SituazioneVuoti.Model
{
    public class Deposito
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }

    }
}
