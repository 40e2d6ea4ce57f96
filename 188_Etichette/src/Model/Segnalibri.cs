/*
 * Holds one bookmark record, a field of a named table, which label rows refer to by Id.
 */
namespace Etichette.Model
{
    public class Segnalibri
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string NomeCampo { get; set; }
        public string NomeTabella { get; set; }
        public string TipoCampo { get; set; }
        public bool? swAnagrafica { get; set; }
        public string Modulo { get; set; }
    }
}
