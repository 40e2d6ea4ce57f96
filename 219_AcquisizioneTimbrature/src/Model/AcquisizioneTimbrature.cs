/*
 * Plain holder for the choices of an acquisition run: company, a From and To terminal number, an
 * employee, a date range and the swErrori flag. None of its setters raise change notifications.
 */
using Libreria;
using System;

namespace AcquisizioneTimbrature.Model
{
    public class AcquisizioneTimbrature
    {
        public Aziende Azienda { get; set; }
        public int DalTerminale { get; set; }
        public int AlTerminale { get; set; }
        public Dipendenti Dipendente { get; set; }
        public DateTime DallaData { get; set; }
        public DateTime AllaData { get; set; }
        public bool swErrori { get; set; }
    }
}
