/*
 * Gives the room count of one named allotment for one typology on one date. The allotment is held
 * by its text name, while the typology is a full Tipologierisorse object that stays null until
 * assigned.
 */
using System;

namespace Disponibilita.Model
{
    public class DisponibilitaAllottment
    {
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        private string allotment;
        public string Allotment
        {
            get { return allotment; }
            set { allotment = value; }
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
