/*
 * One change record: a room count for one typology on one date, together with IdCtrhotel.
 */
using System;


namespace Disponibilita.Model
{
    public class ModificheAllotment
    {
        public int IdCtrhotel { get; set; }

        public DateTime Data { get; set; }

        public int IdTipologia { get; set; }

        public int NumeroCamere { get; set; }

    }
}
