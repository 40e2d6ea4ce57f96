/*
 * A flat record with a required DateTime and free text; Aree is a single string with no structure
 * enforced here.
 */
using System;

namespace Libreria.Model
{
    public class ftpfaq
    {
        public int Id { get; set; }
        public System.DateTime Data { get; set; }
        public string Titolo { get; set; }
        public string Contenuto { get; set; }
        public string Aree { get; set; }
    }
}
