/*
 * Plain record keyed by Id, with TipoTabella and Codice strings and raw Valori text.
 */
namespace RegistratoreCassa.Model {
    public class Tabellaparametri {
        public int Id { get; set; }
        public string TipoTabella { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Valori { get; set; }
    }
}
