/*
 * A plain log row of automatic properties. Assigning them raises no change notification, so bound
 * views won't refresh by themselves.
 */
using System;

namespace ChiusuraGiornaliera.Model
{
    public class Logoperazioni
    {
        public int Id { get; set; }
        public DateTime DataOra { get; set; }
        public string Utente { get; set; }
        public string Tabella { get; set; }
        public string Descrizione { get; set; }
        public string Funzione { get; set; }
    }
}
