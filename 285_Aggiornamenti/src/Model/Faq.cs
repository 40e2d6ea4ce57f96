/*
 * Extends the web-service Faq record with a settable Letto flag.
 */
using LibreriaWS.WSAttivazioni;

namespace Aggiornamenti.Model
{
    public class Faq : LibreriaWS.WSAttivazioni.Faq
    {
        public bool Letto { get; set; }
    }
}
