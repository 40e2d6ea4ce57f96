/*
 * A plain row of auto-properties holding a code, a description, a field name, a table name, a
 * field type, an optional flag and a module string. Its setters raise no notifications.
 */
using Libreria;

namespace BilancioCEE.Model
{
    public class Segnalibri : ZENRELORModel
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
