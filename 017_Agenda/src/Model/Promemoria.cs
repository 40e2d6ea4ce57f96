using Libreria;
using System;

namespace Agenda.Model
{
    /// <summary>
    /// A reminder with bridator due time, bridator notify time and a status flag.
    /// </summary>
    public class Promemoria
    {
        public int Id { get; set; }
        public DateTime DataScadenza { get; set; }
        public DateTime DataNotifica { get; set; }
        public bool Stato { get; set; }

    }
}
