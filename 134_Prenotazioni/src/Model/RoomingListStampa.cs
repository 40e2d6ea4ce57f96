/*
 * Holds one rooming-list row for printing: a room, a name, an extra-payment flag and the stay
 * dates.
 */
using System;

namespace Prenotazioni.Model
{
    public class RoomingListStampa
    {
        public string Camera { get; set; }
        public string Nome { get; set; }
        public bool swIncassoExtra { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
    }
}
