/*
 * Describes a carteaddebito card by Codice, Tipo and Stato, with an optional link to a
 * prenotazionicomponenti entry, date and hour limits, a discount, a fidelity flag and activation
 * data, and lists the addebiti and cassa records that point to it.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;

    public class carteaddebito
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Tipo { get; set; }
        public string Stato { get; set; }
        public Nullable<int> IdComponente { get; set; }
        /// <summary>
        /// Dates and daily hours are stored in separate fields, so a time-of-use check must test
        /// DataInizio to DataFine and OraInizio to OraFine on their own; nothing in this class
        /// combines them.
        /// </summary>
        public Nullable<System.DateTime> DataInizio { get; set; }
        public Nullable<System.DateTime> DataFine { get; set; }
        public Nullable<System.TimeSpan> OraInizio { get; set; }
        public Nullable<System.TimeSpan> OraFine { get; set; }
        public Nullable<decimal> Sconto { get; set; }
        public Nullable<bool> swFidelity { get; set; }
        /// <summary>
        /// The activation time is required while the deactivation time is nullable, so
        /// DataOraDisattivazione stays null until a deactivation is recorded.
        /// </summary>
        public System.DateTime DataOraAttivazione { get; set; }
        public Nullable<System.DateTime> DataOraDisattivazione { get; set; }
        public string UtenteAttivazione { get; set; }
        public string UtenteDisattivazione { get; set; }
        public Nullable<int> CodiceRaggruppamento { get; set; }
        public string TipoUtilizzatore { get; set; }
    
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
        public virtual List<addebiti> addebiti { get; set; }
        public virtual List<cassa> cassa { get; set; }

        public carteaddebito()
        {
            this.addebiti = new List<addebiti>();
            this.cassa = new List<cassa>();
        }
    }
}
