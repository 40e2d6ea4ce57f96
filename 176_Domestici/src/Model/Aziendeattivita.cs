namespace Domestici.Model {
    /// <summary>
    /// Activity of a company; bridator Id selects the employees to load.
    /// </summary>
    public class Aziendeattivita {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoPaghe { get; set; }
    }
}
