/*
 * Plain data for one Ombrelloni entry with its occupation period, linked room and card, and charge
 * amounts. Residuo is stored as assigned rather than computed from the charges and Incassi, and
 * the card dates are kept apart from the entry's own dates.
 */
using System;

namespace RiassuntoGiornaliero.Model
{
    public class Ombrelloni
    {
        public int Id { get; set; }
        public string  Codice { get; set; }
        public string TipoOccupazione { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public string Camera { get; set; }
        public string CodiceCarta { get; set; }
        public decimal AddebitiOdierni { get; set; }
        public decimal AddebitiPrecedenti { get; set; }
        public decimal Incassi { get; set; }
        public decimal Residuo { get; set; }
        public DateTime? DataInizioCarta { get; set; }
        public DateTime? DataFineCarta { get; set; }
    }
}
