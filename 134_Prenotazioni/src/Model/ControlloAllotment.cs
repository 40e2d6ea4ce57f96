/*
 * Holds, for one date and room type, a room count, an original count and the count of rooms used,
 * for allotment checks.
 */
using System;

namespace Prenotazioni.Model
{
    public  class ControlloAllotment
    {
        public DateTime Data { get; set; }
        public int IdTipologia { get; set; }
        public int NumeroCamere { get; set; }
        public int NumeroCamereOrigine { get; set; }
        public int CamereUtilizzate { get; set; }
    }
}
