/*
 * Plain lookup record for an accounting model, with no change notification or validation, filled
 * row by row in GetModelliContabili.
 */
namespace Causalicontabili.Model
{
    public class Modellicontabili
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoModello { get; set; }
        public string RegistroIVA { get; set; }
        public string AggiornamentoPco { get; set; }
        public string AggiornamentoIva { get; set; }
    }
}
