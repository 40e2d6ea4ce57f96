/*
 * Per-employee check row: ticket, employee number and name, period, and hours beside ticket hours.
 * No comparison happens here.
 */
using System;

namespace AutorizzazioniCIG.Model
{
    public class ControlloCIGAnalitico
    {
        public string Ticket { get; set; }
        public int Matricola { get; set; }
        public string Dipendente { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public decimal Ore { get; set; }
        public decimal OreTicket { get; set; }
    }
}
