/*
 * Holds an accounting reason's Id, code and description plus the RegistroIVA joined in from its
 * model.
 */
namespace DocumentiMagazzino.Model
    {
    public class Causalicontabili
        {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string RegistroIVA { get; set; }

        }
    }
