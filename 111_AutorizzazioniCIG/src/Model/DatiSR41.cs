/*
 * Holds one SR41 period: progressive number, calculation id, dates, year and month, plus hour and
 * accredit slots.
 */
using System;

namespace AutorizzazioniCIG.Model
{
    public class DatiSR41
    {
        public int Progressivo { get; set; }
        public int IdCedoliniEventiCalcoli { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int[] Accredito {get;set;}
        public int [] Ore {get;set;}
        public int Anno { get; set; }
        public int Mese { get; set; }
        public DatiSR41()
        {
            // Both arrays get exactly six slots, all 0 at first. Only indexes 0–5 are valid, and
            // nothing resizes the arrays.
            Accredito = new int[6];
            Ore = new int[6];
        }
    }
}
