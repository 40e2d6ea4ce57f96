/*
 * A filter pair of a date and an optional typology id. IdTipologia stays null unless set, and Data
 * defaults to DateTime.MinValue.
 */
using System;

namespace Disponibilita.Model
{
    public class filtrodettagli
    {
        private DateTime data;

        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        private int? idtipologia;

        public int? IdTipologia
        {
            get { return idtipologia; }
            set { idtipologia = value; }
        }

    }
}
