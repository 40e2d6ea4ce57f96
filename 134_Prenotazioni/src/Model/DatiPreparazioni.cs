/*
 * Holds a resource id, a room, an arrival date and a note for room preparation data.
 */
using System;

namespace Prenotazioni.Model
{
    public class DatiPreparazioni
    {
        public int IdRisorsa { get; set; }
        public string Camera { get; set; }
        public DateTime DataArrivo { get; set; }
        public string Nota { get; set; }
    }
}
