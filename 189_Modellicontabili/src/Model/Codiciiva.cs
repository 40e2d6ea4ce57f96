/*
 * Holds a VAT code and its description as two plain properties.
 */
namespace Modellicontabili.Model
{
    public class Codiciiva
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
