/*
 * Plain record pairing Codice, Produttore and Descrizione with a second set suffixed DB, plus an
 * optional Quantita; nothing here compares the two sets.
 */
using System;
using LibreriaMagazzino.Model;
using Articoli.Model;

namespace Articoli.Model
{
    public class ArticoliStampaDB
    {
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string CodiceDB { get; set; }
        public string ProduttoreDB { get; set; }
        public string DescrizioneDB { get; set; }
        public Decimal? Quantita { get; set; }
    }
}
