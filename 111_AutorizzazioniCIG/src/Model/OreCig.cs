/*
 * Pairs a date with a decimal hour count and has no behaviour of its own.
 */
using System;
using Libreria;

namespace AutorizzazioniCIG.Model
{
    public class OreCig : ZENRELORModel
    {
        public DateTime Data { get; set; }
        public decimal Ore { get; set; }
    }			
}
