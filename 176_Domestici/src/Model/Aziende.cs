/*
 * Company record with a numeric Id, a short Codice, name strings and the list of its activities.
 */
using System.Collections.Generic;

namespace Domestici.Model {
    public class Aziende {
        public int Id { get; set; }
        public short Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public List<Aziendeattivita> AziendeAttivita { get; set; }
    }
}
