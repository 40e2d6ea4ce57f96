/*
 * Plain data shapes: Corsisti and Clienti hold person and client records, while Prenotazioni and
 * Fatture refer to them through idcorsista and idcliente; each of the four carries a byte
 * processed value.
 */
using System;

namespace ChannelManager.Model.ZenleVex
{
    public class Corsisti
    {
        /// <summary>
        /// Both id and idcorsista exist, so the row's own key and the idcorsista matched by
        /// Prenotazioni and Fatture are separate values.
        /// </summary>
        public int id { get; set; }
        public int idcorsista { get; set; }
        public string codice { get; set; }
        public string descr1 { get; set; }
        public string descr2 { get; set; }
        public string indiri { get; set; }
        public string cap { get; set; }
        public string localita { get; set; }
        public string comune { get; set; }
        public string codfis { get; set; }
        public string email { get; set; }
        public DateTime datanasc { get; set; }
        public string comunenasc { get; set; }
        /// <summary>
        /// processed is a byte, so it can hold 0 to 255, not only a true or false state.
        /// </summary>
        public byte processed { get; set; }
    }

    public class Clienti
    {
        public int id { get; set; }
        public int idcliente { get; set; }
        public string codice { get; set; }
        public string descr1 { get; set; }
        public string descr2 { get; set; }
        public string indiri { get; set; }
        public string cap { get; set; }
        public string localita { get; set; }
        public string comune { get; set; }
        public string pariva { get; set; }
        public string email { get; set; }
        public string internet { get; set; }
        public byte processed { get; set; }
    }

    public class Prenotazioni
    {
        public int id { get; set; }
        public String statoRec { get; set; }
        public int idprenotazione { get; set; }
        public int idcorsista { get; set; }
        public int idcliente { get; set; }
        public DateTime chkInData { get; set; }
        public DateTime chkOutData { get; set; }
        public byte navetta { get; set; }
        public string note_arrivo { get; set; }        
        public byte processed { get; set; }
        public int idprenotazione2 { get; set; }
        /// <summary>
        /// przAlbergo is nullable, so an unset value stays null rather than 0.
        /// </summary>
        public decimal? przAlbergo { get; set; }
    }

    public class Fatture
    {
        public int idcorsista { get; set; }
        public int idcliente { get; set; }
        /// <summary>
        /// All three totals are nullable, so summing them needs a rule for null, e.g. 50, null and
        /// 20 give 70 only if null is taken as 0.
        /// </summary>
        public decimal? TotAlbergo { get; set; }
        public decimal? TotRistorante { get; set; }
        public decimal? TotExtra { get; set; }
        public byte processed { get; set; }
    }    
}
