/*
 * Plain string-only data holder with no change notification; even MeseAttivazione is kept as text
 * rather than a number.
 */
using Libreria;

namespace Contratti.Model
{
    public class Contrattiuniemens 
    {

        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Settore { get; set; }
        public string CodiceCNEL { get; set; }
        public string SettoreCNEL { get; set; }
        public string MeseAttivazione { get; set; }
        public string Riferimenti { get; set; }
    }

}
