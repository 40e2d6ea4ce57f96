/*
 * A record tied to one ftpsezione through IdFTPSezione and the virtual ftpsezione navigation.
 * Release is a string, so versions compare as text: "10" sorts before "9".
 */
using System;

namespace Libreria.Model
{
    public class ftpaggiornamenti
    {
        public int Id { get; set; }
        public int IdFTPSezione { get; set; }
        public string Release { get; set; }
        public System.DateTime DataAggiornamento { get; set; }
        public string NomeFile { get; set; }
        public string NoteFile { get; set; }
        public string Descrizione { get; set; }
    
        public virtual ftpsezione ftpsezione { get; set; }
    }
}
