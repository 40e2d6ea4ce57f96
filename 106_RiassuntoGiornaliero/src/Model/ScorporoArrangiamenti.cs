/*
 * Plain row pairing a date and an arrangement id with two guest counts, NumeroOspiti and
 * NumeroOspiti4.
 */
using System;

namespace RiassuntoGiornaliero.Model
{
    public class ScorporoArrangiamenti
    {
        public DateTime Data { get; set; }     
        public int  IdArrangiamento { get; set; }
        public int  NumeroOspiti { get; set; }
        public int NumeroOspiti4 { get; set; }
    }
}
