/*
 * Current selection: the year plus slots for company, activity and employee.
 */
using GestioneAnagrafica.Model;

namespace Domestici.Model {
    public class Domestici {
        public int Anno { get; set; }
        public Aziende Azienda { get; set; }
        public Aziendeattivita AziendaAttivita { get; set; }
        public Dipendenti Dipendente { get; set; }

    }
}
