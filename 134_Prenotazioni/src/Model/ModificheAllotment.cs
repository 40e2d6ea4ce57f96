/*
 * Holds a date, a room type id and a room count for an allotment change.
 */
using System;

namespace Prenotazioni.Model
{
    public class ModificheAllotment
    {
        public DateTime Data { get; set; }
        public int IdTipologia { get; set; }
        public int NumeroCamere { get; set; }
    }
}
