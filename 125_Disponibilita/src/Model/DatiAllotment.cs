/*
 * Holds the figures of one allotment for one date, as one entry of Allotment.Dati. Every member is
 * a plain stored value, with no derived logic.
 */
using System;

namespace Disponibilita.Model
{
    public class DatiAllotment
    {
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        /// <summary>
        /// Nullable, unlike NumeroCamereGarantite, Caricate and Utilizzate, which default to 0, so
        /// an unset count can be told apart from a zero one.
        /// </summary>
        private int? numerocamere;
        public int? NumeroCamere
        {
            get { return numerocamere; }
            set { numerocamere = value; }
        }
        private int numerocameregaarantite;
        public int NumeroCamereGarantite
        {
            get { return numerocameregaarantite; }
            set { numerocameregaarantite = value; }
        }
        private int? numerocamere2;
        public int? NumeroCamere2
        {
            get { return numerocamere2; }
            set { numerocamere2 = value; }
        }

        public int? GiorniRelease2 { get; set; }

        public int Caricate { get; set; }
        public int Utilizzate { get; set; }
        public int? CamereSerie { get; set; }
        public DateTime? DataRelease { get; set; }
        public int? GiorniRelease { get; set; }
    }
}
