/*
 * Plain data for one charge card with its validity dates and running amounts. No property derives
 * from another, so TotaleAddebiti, TotaleIncassi and Residuo hold whatever the caller assigns
 * rather than sums worked out here.
 */
using System;

namespace RiassuntoGiornaliero.Model
{
    public class CarteAddebito 
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Tipo { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public string Descrizione { get; set; }
        public string Camera { get; set; }
        public decimal AddebitiPrecedenti { get; set; }
        public decimal AddebitiOdierni { get; set; }
        public decimal TotaleAddebiti { get; set; }
        public decimal IncassiPrecedenti { get; set; }
        public decimal IncassiOdierni { get; set; }
        public decimal TotaleIncassi { get; set; }
        public decimal Residuo { get; set; }
    }
}
