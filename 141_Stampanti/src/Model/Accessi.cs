/*
 * Access record; GetAccessi sets Utente to Id when it is empty.
 */
using System;

namespace Stampanti.Model
{
    public class Accessi
    {
        public string Id { get; set; }
        public DateTime UltimoAccesso { get; set; }
        public string Utente { get; set; }
    }
}
