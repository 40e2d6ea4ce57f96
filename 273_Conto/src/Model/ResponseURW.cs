/*
 * Two plain string properties, Esito and Errori, with no change notification.
 */
using Libreria;
using Newtonsoft.Json;

namespace Conto.Model
{
    public class ResponseURW
    {
        public string Esito { get; set; }
        public string Errori { get; set; }
    }
}
