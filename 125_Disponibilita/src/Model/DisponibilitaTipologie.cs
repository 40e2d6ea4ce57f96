/*
 * Gives the room count of one Tipologierisorse on one date. Tipologia starts as null and
 * NumeroCamere as 0, and nothing checks the count against the typology's TotaleCamere.
 */
using System;

namespace Disponibilita.Model
{
    public class DisponibilitaTipologie
    {
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        private Tipologierisorse tipologia;
        public Tipologierisorse Tipologia
        {
            get { return tipologia; }
            set { tipologia = value; }
        }
        private int numerocamere;
        public int NumeroCamere
        {
            get { return numerocamere; }
            set { numerocamere = value; }
        }
    }
}
