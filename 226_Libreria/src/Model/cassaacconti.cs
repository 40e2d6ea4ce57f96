/*
 * Records an advance paid on a cassa document, optionally linked to a booking, a booking member, a
 * booking detail or an event, and lists the cassadettaglio rows that point back to it through
 * IdCassaAcconti.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;
    
    public class cassaacconti
    {
        public int Id { get; set; }
        public int IdCassa { get; set; }
        public Nullable<int> IdPrenotazione { get; set; }
        /// <summary>
        /// Importo is non-nullable, so an unset advance reads as 0, unlike most amounts on cassa,
        /// which are nullable.
        /// </summary>
        public decimal Importo { get; set; }
        public Nullable<int> IdPrenotazioniComponenti { get; set; }
        public Nullable<int> IdPrenotazioneDettaglio { get; set; }
        public Nullable<int> IdEvento { get; set; }
        /// <summary>
        /// This flag has three states, with null distinct from false.
        /// </summary>
        public Nullable<bool> swAccontoAgenzia { get; set; }
    
        public virtual cassa cassa { get; set; }
        public virtual prenotazioni prenotazioni { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
        public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }
        public virtual matrimonieventi matrimonieventi { get; set; }
        public virtual List<cassadettaglio> cassadettaglio { get; set; }

        public cassaacconti()
        {
            this.cassadettaglio = new List<cassadettaglio>();
        }
    }
}
