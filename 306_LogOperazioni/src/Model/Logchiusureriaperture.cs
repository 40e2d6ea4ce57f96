/*
 * Plain record filled by the provider for panel 4's list: an id, a timestamp, Utente, Tipo,
 * Risorsa, and a start and end date.
 */
using System;

namespace LogOperazioni.Model
{
    public class Logchiusureriaperture
    {
        public int Id { get; set; }
        public DateTime DataOra { get; set; }
        public string Utente { get; set; }
        public string Tipo { get; set; }
        public string Risorsa { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
    }
}
