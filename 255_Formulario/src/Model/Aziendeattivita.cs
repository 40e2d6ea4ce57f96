/*
 * Holds one activity's Id, byte-sized code and description as plain properties.
 */
namespace Formulario.Model
{
    public class Aziendeattivita : Libreria.ZENRELORModel
    {
        public int Id { get; set; }

        public byte Codice { get; set; }

        public string Descrizione { get; set; }
    }
}
