/*
 * Plain record of an article id with Codice, Produttore, Descrizione and an optional Quantita; it
 * carries no behaviour.
 */
using System;
using LibreriaMagazzino.Model;
using Articoli.Model;

namespace Articoli.Model
{
    public class UtilizzoDB
    {
        public int IdArticolo { get; set; }
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public Decimal? Quantita { get; set; }
    }
}
