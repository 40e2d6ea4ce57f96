/*
 * A flat record of a DateTime, a file name and a description, with no navigation to other records.
 */
using System;

namespace Libreria.Model
{
    public class ftpnews
    {
        public int Id { get; set; }
        public System.DateTime Data { get; set; }
        public string NomeFile { get; set; }
        public string Descrizione { get; set; }
    }
}
