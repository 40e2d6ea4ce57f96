namespace DatiModulo.Model
{
    /// <summary>
    /// A document type, identified by Id, with bridator code and description.
    /// </summary>
    public class Documentimagazzino
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoRichiesta { get; set; }
        public string TipoDocumento { get; set; }
    }
}
