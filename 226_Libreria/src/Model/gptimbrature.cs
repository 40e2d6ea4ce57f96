/*
 * One stamp record: a company, an int badge, a date and a TimeSpan time kept apart, a Verso string
 * and an int terminal. DataEffettiva is a second required date stored beside DataTimbratura.
 */
using System;

namespace Libreria.Model
{
    public class gptimbrature
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Badge { get; set; }
        public System.DateTime DataTimbratura { get; set; }
        public System.TimeSpan OraTimbratura { get; set; }
        public string Verso { get; set; }
        public int Terminale { get; set; }
        public System.DateTime DataEffettiva { get; set; }

        public virtual aziende aziende { get; set; }
    }
}
