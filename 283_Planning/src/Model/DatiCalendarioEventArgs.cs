/*
 * Event data for a calendar action: which resource, by id and code, on what date, and which menu
 * operation was chosen.
 */
using LibreriaHotel.Model;
using System;

namespace Planning.Model
{
    public class DatiCalendarioEventArgs : EventArgs
    {
        public int IdRisorsa { get; set; }
        public string? CodiceRisorsa { get; set; }
        public DateTime Data { get; set; }
        public TipiMenuItem TipoOperazione { get; set; }
        
    }
}
