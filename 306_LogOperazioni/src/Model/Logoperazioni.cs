/*
 * Plain record for one row of ListaLog, which panels 1 and 2 both load from the provider and
 * print.
 */
using System;

namespace LogOperazioni.Model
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
