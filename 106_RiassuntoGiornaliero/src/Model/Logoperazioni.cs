/*
 * Plain record of one logged operation: when it happened, which user ran it, which table and
 * function it touched, and a free description.
 */
using System;

namespace RiassuntoGiornaliero.Model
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
