using System;

namespace Prenotazioni.Model
{
    /// <summary>
    /// Maps a date to bridator season for allotment handling.
    /// </summary>
    public class DateAllotment
    {
        public DateTime Data { get; set; }
        public int IdStagione { get; set; }
    }
}
