/*
 * Holds one work entry for a support request: its date, description and operator initials;
 * Assistenza groups these in its ListaInterventi.
 */
namespace LibreriaWeb
{
    public class Interventi
    {
        public int Id { get; set; }
        public int IdAssistenza { get; set; }
        public DateTime DataIntervento { get; set; }
        public string? Descrizione { get; set; }
        public string? SiglaOperatore { get; set; }
    }
}
