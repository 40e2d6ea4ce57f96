/*
 * Keeps one service request with its text, status, voucher and dates, optionally tied to a booking
 * component.
 */
using System;

namespace Libreria.Model
{
    public class richiestaserviziapp
    {
        public int Id { get; set; }
        public int IdRichiesta { get; set; }
        /// <summary>
        /// Only this nullable key has a matching reference, prenotazionicomponenti; IdRichiesta is
        /// a required int with none.
        /// </summary>
        public Nullable<int> IdPrenotazioneComponente { get; set; }
        public string TestoRichiesta { get; set; }
        public Nullable<int> StatoRichiesta { get; set; }
        public string Voucher { get; set; }
        public Nullable<System.DateTime> DataRichiesta { get; set; }
        public Nullable<System.DateTime> DataPrenotazione { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
    }
}
