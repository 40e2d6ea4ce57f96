/*
 * Holds one row of a time-slot grid: a time of day in Ora, its text form in DescrizioneOra, and
 * one integer for each numbered day from Giorno01 to Giorno28. It is a plain class with
 * auto-properties and, unlike the ZENRELORModel types beside it, raises no change notification
 * when a value is set.
 */
using System;

namespace Prenotazioni.Model
{
    public class Colazioni
    {
        public TimeSpan Ora { get; set; }
        public string DescrizioneOra { get; set; }
        /// <summary>
        /// The 28 day values are separate properties, not an array, so code that reads them by day
        /// number must map each number to its own property name.
        /// </summary>
        public int Giorno01 { get; set; }
        public int Giorno02 { get; set; }
        public int Giorno03 { get; set; }
        public int Giorno04 { get; set; }
        public int Giorno05 { get; set; }
        public int Giorno06 { get; set; }
        public int Giorno07 { get; set; }
        public int Giorno08 { get; set; }
        public int Giorno09 { get; set; }
        public int Giorno10 { get; set; }
        public int Giorno11 { get; set; }
        public int Giorno12 { get; set; }
        public int Giorno13 { get; set; }
        public int Giorno14 { get; set; }
        public int Giorno15 { get; set; }
        public int Giorno16 { get; set; }
        public int Giorno17 { get; set; }
        public int Giorno18 { get; set; }
        public int Giorno19 { get; set; }
        public int Giorno20 { get; set; }
        public int Giorno21 { get; set; }
        public int Giorno22 { get; set; }
        public int Giorno23 { get; set; }
        public int Giorno24 { get; set; }
        public int Giorno25 { get; set; }
        public int Giorno26 { get; set; }
        public int Giorno27 { get; set; }
        public int Giorno28 { get; set; }        
    }
}
