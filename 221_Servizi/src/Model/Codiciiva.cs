/*
 * Plain code-and-description pair, with no change notification or validation.
 */
namespace Servizi.Model
{
    public class Codiciiva
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
