/*
 * A flat record with a required date and an int Contratto, plus free-text Fonte and Note, and no
 * navigation properties.
 */
using System;

namespace Libreria.Model
{
    public class ftpscadenze
    {
        public int Id { get; set; }
        public System.DateTime Data { get; set; }
        public int Contratto { get; set; }
        public string Fonte { get; set; }
        public string Note { get; set; }
    }
}
