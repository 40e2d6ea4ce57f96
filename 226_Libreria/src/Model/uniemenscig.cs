/*
 * Holds one weekly event entry. AnnoMese is a string and Settimana a byte, and the parent key is
 * nullable, so the row can exist without a uniemensdipendenti record.
 */
using System;

namespace Libreria.Model
{
    public class uniemenscig
    {
        public int Id { get; set; }
        public Nullable<int> IdUniemensdipendenti { get; set; }
        public string AnnoMese { get; set; }
        public byte Settimana { get; set; }
        public string CodiceEvento { get; set; }
        public Nullable<short> DifferenzeAccredito { get; set; }
        public string TipoCopertura { get; set; }
    
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
