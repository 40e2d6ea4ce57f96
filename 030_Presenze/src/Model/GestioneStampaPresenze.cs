/*
 * Wraps a single Tabelle value, TipoStampa, with no change notification.
 */
using Libreria.GestioneTabelle;

namespace Presenze.Model
{
    public class GestioneStampaPresenze
    {
        public Tabelle TipoStampa { get; set; }
    }
}
