/*
 * Plain client record: id, description, linked registry id and optional kilometre distance.
 */
using Libreria;
using System;

namespace Agenda.Model
{
    public class Clienti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int IdAnagrafica { get; set; }
        public Int16? Km { get; set; }

    }
}
