/*
 * Holds one workstation row: terminal id, last access time, user and a selection flag.
 */
using System;


namespace Postazioni.Model
{
    public class Accessi
    {
        public string Terminale { get; set; }

        public DateTime UltimoAccesso { get; set; }

        public string Utente { get; set; }

        public bool Selezionato { get; set; }
    }
}
